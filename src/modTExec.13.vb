' Writes the tender fee statement for the active parcel of a job into a print document, computing
' the amounts as it goes. It runs top to bottom in one pass. It prints the amount of works and
' derives the base percentage P from it, optionally narrows to a partial amount, takes the
' complexity grade G from the chosen category, and sums the table percentage of every ticked
' service. The fee is amount × P × G × summed percentage / 100. Documented expenses, two 4%
' contributions, VAT and a 20% withholding are then applied in that fixed order, each to the
' running total. The shared ev_riporto follows that total, and for the on-screen target missing
' inputs become notes counted in Problemi.
Partial Module modTExec


    ''' <summary>
    ''' dove selects the target: 1 opens the screen document through modC1.OpenDoc, so every exit
    ''' path must close it again. 2 draws into frmPrint's document, which this method neither opens
    ''' nor closes. l supplies the parcels. Only the active parcel is recomputed and printed, while
    ''' parcel 1 decides whether the header and the linked-percentage logic apply.
    ''' </summary>
    Public Sub T_Aggiorna_parcella_gara(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        ' Set when any ticked service resolves to a zero percentage. It only becomes a printed
        ' note at the end, and only for dove 1.
        Dim Avvertimento As Boolean = False
        Dim doc
        ' Printed between the category name and the works ID in the category row. It is unrelated
        ' to the Z1_gara table.
        Dim Z1 As String = "Destinazione funzionale: "
        doc = frmTarifa.c1p.Document
        ' Only dove 1 opens a document here, which is why only dove 1 is closed at the end and on
        ' the early exit for an excessive partial amount.
        Select Case dove
            Case 1
                modC1.OpenDoc(dove, False)
            Case 2
                doc = frmPrint.c1p.Document

        End Select

        ' The header depends on the first parcel's OPE_OGGETTO, not the active parcel's, so every
        ' parcel of a job whose first parcel has a subject gets it.
        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            Scrivi_intestazione(dove, l)
        End If

        ' p is the active parcel. Almost every amount produced below is stored on it, so callers
        ' read the results from the parcel rather than from a return value.
        Dim p = l.parcelle(l.parcella_attiva)
        ' The carry value and the parcel's totals are zeroed before recomputing, so figures from
        ' an earlier run cannot leak in. If no fee is computed below, etotale stays 0 and every
        ' later step that needs a positive total is skipped.
        ev_riporto = 0
        p.eimponibile = 0
        p.etotale = 0
        Dim s As Integer


        Dim q As String
        Dim imponibile As Decimal = 0
        Dim d As Decimal
        p.eimponibile = 0

        ' Runs before anything is drawn, and only when a category has been chosen.
        If p.argomenti("GAR_CATEGORIA").inserito Then
            Verifica_parametri_gara()
        End If


        'OGGETTO
        If p.argomenti("GAR_OGGETTO").inserito Then
            ' Each section opens with DrawHandle at x = 10 and the current vertical position,
            ' tagged with the argument key that produced it, followed by the section's rows.
            modC1.DrawRow(True, 1, dove, "DEFINIZIONE DELLA PRESTAZIONE", "")
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_OGGETTO")
            modC1.DrawRow(False, 1, dove, p.oggetto, "")
        End If
        'RIFERIMENTI
        If p.argomenti("GAR_RIFERIMENTI").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_RIFERIMENTI")
            modC1.DrawRow(False, 1, dove, p.Riferimenti, "")

        End If

        ' Blank row separating the description block from the amounts.
        modC1.DrawRow(False, 1, dove, vbCrLf, "")

        'PARAMETRO BASE
        If p.argomenti("GAR_IMPORTO_DELLE_OPERE").inserito Then
            modC1.DrawRow(True, 0, dove, "IMPORTO DELLE OPERE" & vbCrLf, "")

            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_IMPORTO_DELLE_OPERE")
            ' The 25,000 floor is applied to the amount as entered. When a linked percentage is
            ' used, the amount is recomputed just below, and that result is not checked against
            ' the floor again.
            If l.parcelle(l.parcella_attiva).eImporto_delle_opere < 25000 Then
                frmMsg.Label1.Text = "L'importo delle opere non può essere inferiore a 25.000 €"
                frmMsg.ShowDialog()
                l.parcelle(l.parcella_attiva).eImporto_delle_opere = 25000
            End If

            ' The two branches below differ only in the style argument passed to DrawRow: 1 with a
            ' partial amount, 0 without. The amount and P logic is identical in both.
            If p.argomenti("GAR_IMPORTO_PARZIALE").inserito Then
                ' A link is used only when parcel 1 has OPE_OGGETTO and the active parcel has a
                ' positive share. The amount becomes that share of the job total
                ' l.eImporto_delle_opere. Example: a job total of 400,000 at 25% gives 100,000.
                If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And p.Percentuale_Importo_Linkato > 0 Then
                    p.eImporto_delle_opere = Euro(l.eImporto_delle_opere * p.Percentuale_Importo_Linkato / 100)
                    ' P is a percentage: 100 × (0.03 + 10 / amount^0.4). For 100,000, amount^0.4
                    ' is 100, so P = 100 × (0.03 + 0.1) = 13. For 25,000 it is about 20.41, so
                    ' smaller works get a higher rate.
                    p.P = Quattro(100 * (0.03 + (10 / (p.eImporto_delle_opere ^ 0.4))))
                    ' The elided article "all'" is used for 80 up to but not including 90, whose
                    ' Italian number words start with a vowel. Every other share uses "al".
                    If p.percentuale_importo_linkato >= 80 And p.percentuale_importo_linkato < 90 Then
                        modC1.DrawRow(False, 1, dove, "Importo delle opere, pari all'" & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    Else
                        modC1.DrawRow(False, 1, dove, "Importo delle opere, pari al " & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    End If
                Else
                    ' Without a link, the entered amount is printed unchanged and P is derived
                    ' from it.
                    modC1.DrawRow(False, 1, dove, "Importo delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    p.P = Quattro(100 * (0.03 + (10 / (p.eImporto_delle_opere ^ 0.4))))
                End If


            Else
                If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And p.Percentuale_Importo_Linkato > 0 Then
                    p.eImporto_delle_opere = Euro(l.eImporto_delle_opere * p.Percentuale_Importo_Linkato / 100)
                    p.P = Quattro(100 * (0.03 + (10 / (p.eImporto_delle_opere ^ 0.4))))
                    If p.percentuale_importo_linkato >= 80 And p.percentuale_importo_linkato < 90 Then
                        modC1.DrawRow(False, 0, dove, "Importo delle opere, pari all'" & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    Else
                        modC1.DrawRow(False, 0, dove, "Importo delle opere, pari al " & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    End If


                Else
                    modC1.DrawRow(False, 0, dove, "Importo delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
                    p.P = Quattro(100 * (0.03 + (10 / (p.eImporto_delle_opere ^ 0.4))))
                End If
            End If


            ' The printed expression omits the factor 100, while the value printed beside it is P,
            ' which already includes that factor.
            modC1.DrawRow(False, 0, dove, "Parametro base: ", "")
            modC1.DrawRow(False, 2, dove, "0,03 + 10 / (" & Format(p.eImporto_delle_opere, "#,##0.00") & " ^ 0,4) =", Format(p.P, "#,##0.0000"))
        End If

        ' Importo parziale opere
        p.perc_parz = 100
        ' perc_parz defaults to 100 and is recomputed only with a partial amount. A zero total
        ' leaves it at 100, which avoids the division. Example: a 60,000 partial of a 200,000
        ' total gives 30.
        If p.argomenti("GAR_IMPORTO_PARZIALE").inserito Then

            'parziale in %
            If p.eImporto_delle_opere <> 0 Then p.perc_parz = Euro(p.eImporto_parziale / p.eImporto_delle_opere * 100)
            ' A partial amount above the total stops the statement. The screen's document is closed
            ' and the GAR_IMPORTO_PARZIALE argument is removed through a macro. The method then
            ' exits before any fee, expense or tax is computed.
            If p.perc_parz > 100 Then
                frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
                frmMsg.ShowDialog()
                ' Closing must happen before Exit Sub, because the CloseDoc at the end of the
                ' method is skipped on this path. The macro text must name the argument key
                ' exactly.
                If dove = 1 Then modC1.CloseDoc(dove)
                Esegui_macro("togli argomento ""GAR_IMPORTO_PARZIALE"" ")
                Exit Sub
            End If

            ' Only reached when the partial amount is within the total.
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_IMPORTO_PARZIALE")

            ' The reason code picks only the label. Values other than 0, 1 or 2 print no row for
            ' the partial amount, although that amount still drives the fee through d.
            Select Case p.motivo_importo_parziale
                Case 0
                    modC1.DrawRow(False, 1, dove, "Importo delle opere relative allo Stato di Avanzamento dei Lavori", Format(p.eImporto_parziale, "#,##0.00"))
                Case 1
                    modC1.DrawRow(False, 1, dove, "Importo delle opere progettate e non eseguite (rif art. 22 Legge 143/49)", Format(p.eImporto_parziale, "#,##0.00"))
                Case 2
                    modC1.DrawRow(False, 1, dove, "Importo delle opere relative a questa fase", Format(p.eImporto_parziale, "#,##0.00"))
            End Select


        End If

        ' d is the base amount for the fee: the full amount of works, or the partial amount when
        ' that argument is present. P was derived from the full amount in either case.
        d = p.eImporto_delle_opere
        If p.argomenti("GAR_IMPORTO_PARZIALE").inserito Then
            d = p.eImporto_parziale
        End If

        'CATEGORIE DI INTERVENTO
        If p.argomenti("GAR_CATEGORIA").inserito Then
            ' The category block prints only when a category is set. Without one, every ticked
            ' service below shows an empty value.
            modC1.DrawRow(True, 0, dove, vbCrLf & "DEFINIZIONE DELL'OPERA" & vbCrLf, "")
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_CATEGORIA")
            ' Combines the category name, the Z1 label, and the works ID with the parcel's class
            ' description, all selected through classe_gara.
            modC1.DrawRow(False, 1, dove, "Categoria: " & Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria & vbCrLf & Z1 & vbCrLf & Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).ID_opere & " - " & l.parcelle(l.parcella_attiva).Descrizione_classe_categoria, "")


            modC1.DrawRow(False, 4, dove, "Grado di complessità:", Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).G)
            ' G is copied onto the parcel because the fee formula reads it from the parcel.
            ' Without a category, the parcel keeps whatever G it already had.
            l.parcelle(l.parcella_attiva).G = Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).G

        End If


        'PRESTAZIONI
        If p.argomenti("GAR_PREST01").inserito Or p.argomenti("GAR_PREST02").inserito Or p.argomenti("GAR_PREST03").inserito Or p.argomenti("GAR_PREST04").inserito Or p.argomenti("GAR_PREST05").inserito Or p.argomenti("GAR_PREST06").inserito Or p.argomenti("GAR_PREST07").inserito Or p.argomenti("GAR_PREST08").inserito Or p.argomenti("GAR_PREST09").inserito Or p.argomenti("GAR_PREST10").inserito Or p.argomenti("GAR_PREST11").inserito Then
            modC1.DrawRow(True, 0, dove, vbCrLf & "DEFINIZIONE DELLE PRESTAZIONI" & vbCrLf, "")
        End If

        ' Accumulates the percentage of every ticked service across all groups. It is a Double,
        ' while amounts are Decimal.
        Dim TOTALE As Double = 0
        Dim perc As Double
        'A PIANIFICAZIONE E PROGRAMMAZIONE L.17.08.42 n 1150  
        If p.argomenti("GAR_PREST01").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST01")
            modC1.DrawRow(True, 4, dove, "a.0) PIANIFICAZIONE E PROGRAMMAZIONE L.17.08.42 n 1150", "")
            ' Each group owns a fixed slice of Z2_gara rows: 1–15 here, then 16–18, 19–21, 22–24,
            ' 25, 26–54, 55–90, 91–101, 102–122, 123–127 and 128–129. prestazioni_gara(s) flags
            ' whether row s is ticked.
            For s = 1 To 15
                ' Reset for every row, so unticked rows and unmatched categories add 0 to TOTALE.
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        ' The category text must match one of these strings exactly; any other
                        ' text leaves perc at 0 and raises the warning. In cases with two
                        ' assignments, only the second one takes effect.
                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        ' A zero percentage on a ticked service is not treated as an error. It
                        ' only sets the note printed at the end.
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        ' Without a category, the service is listed with an empty value and
                        ' contributes 0.
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If

                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'a.I) STUDI DI FATTIBILITA’    
        If p.argomenti("GAR_PREST02").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST02")
            modC1.DrawRow(True, 4, dove, "a.I) STUDI DI FATTIBILITA’", "")
            ' Same lookup as the first group, over rows 16–18.
            For s = 16 To 18
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'a.II) STIME E VALUTAZIONI
        If p.argomenti("GAR_PREST03").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST03")
            modC1.DrawRow(True, 4, dove, "a.II) STIME E VALUTAZIONI", "")
            ' Same lookup, over rows 19–21.
            For s = 19 To 21
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If
        'a.III) RILIEVI STUDI ED ANALISI
        If p.argomenti("GAR_PREST04").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST04")
            modC1.DrawRow(True, 4, dove, "a.III) RILIEVI STUDI ED ANALISI", "")
            ' Same lookup, over rows 22–24.
            For s = 22 To 24
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If
        'a.IV) PIANI ECONOMICI 
        If p.argomenti("GAR_PREST05").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST05")
            modC1.DrawRow(True, 4, dove, "a.IV) PIANI ECONOMICI", "")
            ' A single-row group (row 25), kept in loop form like the others.
            For s = 25 To 25
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'B b.I) PROGETTAZIONE PRELIMINARE
        If p.argomenti("GAR_PREST06").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST06")
            modC1.DrawRow(True, 4, dove, "b.I) PROGETTAZIONE PRELIMINARE", "")
            ' Same lookup, over rows 26–54.
            For s = 26 To 54
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If



                End If

                TOTALE = TOTALE + perc
            Next
        End If
        'B b.II) PROGETTAZIONE DEFINITIVA 
        If p.argomenti("GAR_PREST07").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST07")
            modC1.DrawRow(True, 4, dove, "b.II) PROGETTAZIONE DEFINITIVA", "")
            ' Same lookup, over rows 55–90.
            For s = 55 To 90
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'B b.III) PROGETTAZIONE ESECUTIVA 
        If p.argomenti("GAR_PREST08").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST08")
            modC1.DrawRow(True, 4, dove, "b.III) PROGETTAZIONE ESECUTIVA", "")
            ' Same lookup, over rows 91–101.
            For s = 91 To 101
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'C c.I) ESECUZIONE DEI LAVORI
        If p.argomenti("GAR_PREST09").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST09")
            modC1.DrawRow(True, 4, dove, "c.I) ESECUZIONE DEI LAVORI", "")
            ' Same lookup, over rows 102–122. Some rows in this range are then scaled by a
            ' headcount.
            For s = 102 To 122
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        ' Rows 106, 107–112 and 113 are per-person rates. The table percentage is
                        ' multiplied by num_addetti84, num_addetti85 or num_addetti86 before it is
                        ' printed and added. Example: 0.5 with 3 persons adds 1.5 to TOTALE. A
                        ' count of 0 removes the row's contribution entirely.
                        Select Case s
                            Case 106
                                ' Singular wording applies only to exactly one person; zero and
                                ' several persons both use the plural.
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti84 = 1 Then
                                    q = " addetto"
                                Else
                                    q = " addetti"
                                End If
                                perc = perc * (l.parcelle(l.parcella_attiva).num_addetti84)
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti84 & q, perc)

                            ' All six rows share the single count num_addetti85, so each one is
                            ' scaled by the same number.
                            Case 107 To 112
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti85 = 1 Then
                                    q = " addetto con qualifica Geologo"
                                Else
                                    q = " addetti con qualifica Geologo"
                                End If
                                perc = perc * (l.parcelle(l.parcella_attiva).num_addetti85)
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti85 & q, perc)
                            Case 113
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti86 = 1 Then
                                    q = " addetto"
                                Else
                                    q = " addetti"
                                End If
                                perc = perc * (l.parcelle(l.parcella_attiva).num_addetti86)
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti86 & q, perc)

                            Case Else
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                        End Select
                    Else
                        ' Without a category, perc is still 0, so the multiplication for row 106
                        ' yields 0. Rows 107–113 print only the headcount text with an empty
                        ' value.
                        Select Case s
                            Case 106
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti84 = 1 Then
                                    q = " addetto"
                                Else
                                    q = " addetti"
                                End If
                                perc = perc * (l.parcelle(l.parcella_attiva).num_addetti84)
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti84 & q, perc)
                            Case 107 To 112
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti85 = 1 Then
                                    q = " addetto con qualifica Geologo"
                                Else
                                    q = " addetti con qualifica Geologo"
                                End If
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti85 & q, "")
                            Case 113
                                q = ""
                                If l.parcelle(l.parcella_attiva).num_addetti86 = 1 Then
                                    q = " addetto"
                                Else
                                    q = " addetti"
                                End If
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione & ": " & l.parcelle(l.parcella_attiva).num_addetti86 & q, "")

                            Case Else
                                modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                        End Select
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If
        'D d.I) VERIFICHE E COLLAUDI 
        If p.argomenti("GAR_PREST10").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST10")
            modC1.DrawRow(True, 4, dove, "d.I) VERIFICHE E COLLAUDI ", "")
            ' Same lookup, over rows 123–127.
            For s = 123 To 127
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If

        'e.I) MONITORAGGI
        If p.argomenti("GAR_PREST11").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_PREST11")
            modC1.DrawRow(True, 4, dove, "e.I) MONITORAGGI", "")
            ' Same lookup, over rows 128–129.
            For s = 128 To 129
                perc = 0
                If l.parcelle(l.parcella_attiva).prestazioni_gara(s) Then
                    If l.parcelle(l.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then

                        Select Case Z1_gara(l.parcelle(l.parcella_attiva).classe_gara).categoria
                            Case "EDILIZIA"
                                perc = Z2_gara(s).perc_edilizia
                            Case "STRUTTURE"
                                perc = Z2_gara(s).perc_strutture_0103
                                perc = Z2_gara(s).perc_strutture
                            Case "IMPIANTI"
                                perc = Z2_gara(s).perc_impianti_A
                            Case "INFRASTRUTTURE PER LA MOBILITA'"
                                perc = Z2_gara(s).perc_impianti_B
                                perc = Z2_gara(s).perc_viabilità
                            Case "IDRAULICA"
                                perc = Z2_gara(s).perc_idraulica
                            Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"
                                perc = Z2_gara(s).perc_tlc
                            Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"
                                perc = Z2_gara(s).perc_paesaggio
                            Case "TERRITORIO E URBANISTICA"
                                perc = Z2_gara(s).perc_territorio
                        End Select
                        If perc = 0 Then Avvertimento = True
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, perc)
                    Else
                        modC1.DrawRow(False, 4, dove, Z2_gara(s).descrizione, "")
                    End If


                End If
                TOTALE = TOTALE + perc
            Next
        End If
        ' The total row appears only when some ticked service has a non-zero percentage.
        If TOTALE > 0 Then
            modC1.DrawRow(False, 4, dove, "Totale", TOTALE, True)
        End If
        'SPESE
        modC1.DrawRow(False, 0, dove, vbCrLf, "")
        ' This row only lists the documented expenses. They are added to the total further down,
        ' and only when a fee exists.
        If p.argomenti("GAR_SPESE_DOC").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_SPESE_DOC")
            modC1.DrawRow(False, 0, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", Format(p.eSpese_documentate, "#,##0.00"))

        End If

        ' The fee is read and written through the module-level Lavoro object rather than the
        ' parameter l, so the results reach p only when both refer to the same parcel. VB is
        ' case-insensitive, so r.p and r.G are the P and G set above.
        Dim r = Lavoro.parcelle(Lavoro.parcella_attiva)

        ' No fee is computed unless P and TOTALE are both positive. Otherwise etotale keeps its
        ' initial 0.
        If (r.p > 0) And (TOTALE > 0) Then
            modC1.DrawRow(True, 0, dove, "DETERMINAZIONE DELL'ONORARIO" & vbCrLf, "")
            ' Fee = d × P × G × TOTALE / 100. Example: d 100,000, P 13, G 1.00 and TOTALE 0.5 give
            ' 100,000 × 13 × 1 × 0.5 / 100 = 6,500.
            r.etotale = Euro(d * r.p * r.G * TOTALE / 100)
            ' The withholding base starts as the bare fee. Only the first 4% contribution below
            ' widens it.
            r.eimponibile_per_ra = r.etotale
            modC1.DrawRow(False, 1, dove, "€ " & Format(d, "#,##0.00") & " x " & r.p & " % x " & Format(r.G, "#,##0.00") & " x " & TOTALE & " = ", Format(r.etotale, "#,##0.00"))
            modC1.DrawRow(False, 1, dove, vbCrLf, "")
        End If
        ' Drops the local reference only; the values written stay on the parcel.
        r = Nothing
        ' ev_riporto is reassigned after each step, so at the end of the method it holds the final
        ' running total.
        ev_riporto = p.etotale
        p.eimponibile = p.etotale

        ' Expenses are added only when a fee exists. With no fee they appear in the listing above
        ' but are not totalled. Example: 6,500 plus 300 of expenses gives 6,800.
        If p.argomenti("GAR_SPESE_DOC").inserito Then
            If p.eimponibile > 0 Then
                modC1.DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "")
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.eSpese_documentate, "#,##0.00") & " = ", Format(p.eSpese_documentate, "#,##0.00"))
                ev_riporto = p.eimponibile + p.eSpese_documentate
                modC1.DrawRow(False, 1, dove, "", Format(p.eimponibile + p.eSpese_documentate, "#,##0.00"), True)
                p.etotale = p.etotale + p.eSpese_documentate
                ev_riporto = p.etotale
                ' Records the expenses on their own next to the combined total.
                l.parcelle(l.parcella_attiva).eSolo_spese = l.parcelle(l.parcella_attiva).eSpese_documentate
            End If
        End If

        ' From here on, eimponibile includes the expenses. The contribution, VAT and withholding
        ' steps work on etotale, which grows with each step.
        p.eimponibile = p.etotale
        modC1.DrawRow(False, 1, dove, vbCrLf, "")


        'CALCOLO 
        If p.argomenti("GAR_4").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_4")
            modC1.DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "")
            If p.etotale > 0 Then
                p.ec4 = Euro(p.etotale * 0.04)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.ec4, "#,##0.00"))
                ev_riporto = p.etotale + p.ec4
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.ec4, "#,##0.00"), True)
                p.etotale = p.etotale + p.ec4
                ' With this argument, the withholding base widens to fee + expenses + this
                ' contribution. Without it, the base stays the bare fee.
                p.eimponibile_per_ra = p.etotale
            End If
        Else
            ' An absent argument zeroes its component, so a value from an earlier run is not kept
            ' on the parcel.
            p.ec4 = 0
        End If
        ev_riporto = p.etotale

        ' Applied after the first 4%, so it is computed on a total that already includes ec4.
        ' Example: 7,072 × 4% = 282.88, for a total of 7,354.88. It does not change the
        ' withholding base.
        If p.argomenti("GAR_INARCASSA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_INARCASSA")
            modC1.DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "")
            If p.etotale > 0 Then
                p.einarcassa = Euro(p.etotale * 0.04)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.einarcassa, "#,##0.00"))
                ev_riporto = p.etotale + p.einarcassa
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.einarcassa, "#,##0.00"), True)
                p.etotale = p.etotale + p.einarcassa


                ev_riporto = p.etotale
            End If
        Else
            p.einarcassa = 0
        End If
        ev_riporto = p.etotale

        If p.argomenti("GAR_IVA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_IVA")
            ' perc_iva is a fraction: 0.22 prints as 22 and multiplies as 0.22.
            modC1.DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "")
            If p.etotale > 0 Then
                ' VAT is charged on the total including both contributions. Example with 0.22:
                ' 7,354.88 × 0.22 is about 1,618.07, for a total of about 8,972.95.
                p.eiva = Euro(p.etotale * perc_iva)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(p.eiva, "#,##0.00"))
                ev_riporto = p.etotale + p.eiva
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.eiva, "#,##0.00"), True)
                p.etotale = p.etotale + p.eiva


                ev_riporto = p.etotale
            End If
        Else
            p.eiva = 0
        End If
        ev_riporto = p.etotale

        ' The condition tests etotale, but the amount deducted is computed from
        ' eimponibile_per_ra.
        If p.argomenti("GAR_RITENUTA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GAR_RITENUTA")
            modC1.DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "")
            If p.etotale > 0 Then
                ' The base excludes VAT and the second contribution. Example: a base of 7,072
                ' gives 1,414.40, which is subtracted from the running total, leaving about
                ' 7,558.55 in the worked case above.
                p.eritenuta = Euro(p.eimponibile_per_ra * 0.2)
                modC1.DrawRow(False, 5, dove, "€ " & Format(p.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(p.eritenuta, "#,##0.00"))
                ev_riporto = p.etotale - p.eritenuta
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale - p.eritenuta, "#,##0.00"), True)
                p.etotale = p.etotale - p.eritenuta


                ev_riporto = p.etotale
            End If
        Else
            p.eritenuta = 0
        End If

        ' Notes and the Problemi counter are produced only for the screen document. Each missing
        ' input adds 1 to the shared Problemi count.
        If dove = 1 Then
            modC1.DrawRow(False, 1, dove, vbCrLf, "")
            ' Summarises all zero-percentage services as a single note, however many there were.
            If Avvertimento Then
                modC1.DrawRow(True, 4, dove, "NB: Alcune delle prestazioni indicate non sono applicabili.", "")
                Problemi += 1
            End If
            If p.argomenti("GAR_IMPORTO_DELLE_OPERE").inserito = False Then
                modC1.DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "")
                Problemi += 1
            End If

            If p.argomenti("GAR_CATEGORIA").inserito = False Then
                modC1.DrawRow(True, 0, dove, "NB: Inserite la destinazione funzionale delle opere.", "")
                Problemi += 1
            End If
            ' Mirrors the heading test above: the note appears only when none of the eleven
            ' service groups is present.
            If Not (p.argomenti("GAR_PREST01").inserito Or p.argomenti("GAR_PREST02").inserito Or p.argomenti("GAR_PREST03").inserito Or p.argomenti("GAR_PREST04").inserito Or p.argomenti("GAR_PREST05").inserito Or p.argomenti("GAR_PREST06").inserito Or p.argomenti("GAR_PREST07").inserito Or p.argomenti("GAR_PREST08").inserito Or p.argomenti("GAR_PREST09").inserito Or p.argomenti("GAR_PREST10").inserito Or p.argomenti("GAR_PREST11").inserito) Then
                modC1.DrawRow(True, 0, dove, "NB: Inserite le prestazioni.", "")
                Problemi += 1
            End If
            If p.argomenti("GAR_SPESE_DOC").inserito = False Then
                modC1.DrawRow(True, 0, dove, "NB: Inserite le spese.", "")
                Problemi += 1
            End If
        End If
        ' Closes the document opened at the start. A dove 2 document is left to frmPrint.
        If dove = 1 Then
            modC1.CloseDoc(dove)
        End If

        p = Nothing

    End Sub

End Module
