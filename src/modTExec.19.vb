Partial Module modTExec

    ''' <summary>
    ''' Draws the fee statement of the active parcel by the judicial parameters of DM 140/2012 to the
    ''' target chosen by dove: CP = V x P x G x sum of Q. It stores fee, contributions, VAT and
    ''' withholding in the parcel, and the fee of each service group in eImponibile_suddiviso.
    ''' </summary>
    Public Sub T_Aggiorna_parcella_giudiziali(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
        ' First service index of the groups GIU_PREST01 to GIU_PREST12, as frmPrestDorberel loads
        ' them; the 13th entry closes the last group.
        Dim primo() As Integer = {1, 4, 7, 12, 20, 23, 41, 65, 76, 81, 94, 97, 103}
        Dim Qk(12) As Double
        Dim G, Q, TOTALE As Double
        Dim d As Decimal
        Dim k, s As Integer
        Dim chiave, testo As String
        Dim prestazioni As Boolean = False

        ' With dove 1 the document is opened here and closed at the end and on every early exit.
        ' With dove 2 DrawRow writes on the print form's document, which is left open.
        If dove = 1 Then modC1.OpenDoc(dove, False)

        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            Scrivi_intestazione(dove, l)
        End If

        Dim p As clsParcella = l.parcelle(l.parcella_attiva)
        ev_riporto = 0
        p.eimponibile = 0
        p.etotale = 0
        p.P = 0
        For k = 1 To 14
            p.eImponibile_suddiviso(k) = 0
        Next

        ' Services with no Q for the class are unselected here, with a warning.
        If p.argomenti("GIU_CATEGORIA").inserito Then
            Verifica_parametri()
        End If

        'OGGETTO
        If p.argomenti("GIU_OGGETTO").inserito Then
            modC1.DrawRow(True, 1, dove, "DEFINIZIONE DELLA PRESTAZIONE", "")
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_OGGETTO")
            modC1.DrawRow(False, 1, dove, p.oggetto, "")
        End If
        'RIFERIMENTI
        If p.argomenti("GIU_RIFERIMENTI").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_RIFERIMENTI")
            modC1.DrawRow(False, 1, dove, p.riferimenti, "")
        End If

        modC1.DrawRow(False, 1, dove, vbCrLf, "")

        'VALORE DELL'OPERA E PARAMETRO BASE
        If p.argomenti("GIU_IMPORTO_DELLE_OPERE").inserito Then
            modC1.DrawRow(True, 0, dove, "VALORE DELL'OPERA" & vbCrLf, "")
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_IMPORTO_DELLE_OPERE")
            ' As in the gara statement, the value is drawn with the euro sign only when a partial
            ' value follows.
            Dim livello As Integer = If(p.argomenti("GIU_IMPORTO_PARZIALE").inserito, 1, 0)
            If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And p.Percentuale_Importo_Linkato > 0 Then
                ' The value is a share of the job's total: 200,000 x 50 / 100 = 100,000.
                p.eImporto_delle_opere = Euro(l.eImporto_delle_opere * p.Percentuale_Importo_Linkato / 100)
                modC1.DrawRow(False, livello, dove, "Valore dell'opera, pari " & If(p.Percentuale_Importo_Linkato >= 80 And p.Percentuale_Importo_Linkato < 90, "all'", "al ") & Euro(p.Percentuale_Importo_Linkato) & "% del totale delle opere: ", Format(p.eImporto_delle_opere, "#,##0.00"))
            Else
                modC1.DrawRow(False, livello, dove, "Valore dell'opera: ", Format(p.eImporto_delle_opere, "#,##0.00"))
            End If
            If p.eImporto_delle_opere > 0 Then
                ' P is stored as a percentage, 100 x (0.03 + 10 / V^0.4): V = 100,000 gives
                ' V^0.4 = 100 and P = 13.
                p.P = Quattro(100 * (0.03 + (10 / (p.eImporto_delle_opere ^ 0.4))))
                modC1.DrawRow(False, 0, dove, "Parametro base P (DM 140/2012): ", "")
                modC1.DrawRow(False, 2, dove, "0,03 + 10 / (" & Format(p.eImporto_delle_opere, "#,##0.00") & " ^ 0,4) =", Format(p.P, "#,##0.0000"))
            End If
        End If

        ' VALORE PARZIALE: the fee is taken on it, while P stays that of the whole value.
        p.perc_parz = 100
        d = p.eImporto_delle_opere
        If p.argomenti("GIU_IMPORTO_PARZIALE").inserito Then
            If p.eImporto_delle_opere > 0 Then p.perc_parz = Euro(p.eImporto_parziale / p.eImporto_delle_opere * 100)
            If p.perc_parz > 100 Then
                frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
                frmMsg.ShowDialog()
                If dove = 1 Then modC1.CloseDoc(dove)
                Esegui_macro("togli argomento ""GIU_IMPORTO_PARZIALE"" ")
                Exit Sub
            End If

            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_IMPORTO_PARZIALE")
            Select Case p.motivo_importo_parziale
                Case 0
                    modC1.DrawRow(False, 1, dove, "Valore delle opere relative allo Stato di Avanzamento dei Lavori", Format(p.eImporto_parziale, "#,##0.00"))
                Case 1
                    modC1.DrawRow(False, 1, dove, "Valore delle opere progettate e non eseguite", Format(p.eImporto_parziale, "#,##0.00"))
                Case 2
                    modC1.DrawRow(False, 1, dove, "Valore delle opere relative a questa fase", Format(p.eImporto_parziale, "#,##0.00"))
            End Select
            d = p.eImporto_parziale
        End If

        'CATEGORIA DELLE OPERE E GRADO DI COMPLESSITA'
        If p.argomenti("GIU_CATEGORIA").inserito Then
            modC1.DrawRow(True, 0, dove, vbCrLf & "DESCRIZIONE FUNZIONALE DELLE OPERE (tavola Z-1 del DM 140/2012)" & vbCrLf, "")
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_CATEGORIA")
            modC1.DrawRow(False, 1, dove, "Classe " & p.Classe_giudiziale & " - " & p.Descrizione_classe_categoria & vbCrLf & "Grado di complessità della classe: da " & p.G_min & " a " & p.G_max, "")
            ' The grade lies in the class range as frmComplessita shows it: G_min 0.7, G_max 1.3
            ' and 0.75 give 0.7 + 0.6 x 0.75 = 1.15.
            G = Quattro(p.G_min + (p.G_max - p.G_min) * Euro(p.Complessità_giudiziale))
        End If
        If p.argomenti("GIU_COMPLESSITA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_COMPLESSITA")
            If G > 0 Then
                modC1.DrawRow(False, 4, dove, "Grado di complessità G = " & p.G_min & " + (" & p.G_max & " - " & p.G_min & ") x " & Euro(p.Complessità_giudiziale) & " =", G)
            Else
                modC1.DrawRow(False, 0, dove, "Grado di complessità: " & Euro(p.Complessità_giudiziale * 100) & "% dell'intervallo della classe", "")
            End If
        End If

        'PRESTAZIONI
        For k = 1 To 12
            If p.argomenti("GIU_PREST" & Format(k, "00")).inserito Then prestazioni = True
        Next
        If prestazioni Then
            modC1.DrawRow(True, 0, dove, vbCrLf & "DEFINIZIONE DELLE PRESTAZIONI (tavola Z-2 del DM 140/2012)" & vbCrLf, "")
        End If
        ' Qk(k) sums the Q of the selected services of group k, TOTALE those of every group.
        For k = 1 To 12
            chiave = "GIU_PREST" & Format(k, "00")
            If p.argomenti(chiave).inserito Then
                modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, chiave)
                modC1.DrawRow(True, 4, dove, prestazioni_giudiziali(primo(k - 1)).categoria, "")
                For s = primo(k - 1) To primo(k) - 1
                    If p.prestazioni_giudiziali(s) Then
                        ' Without a class the service is listed with no Q.
                        Q = 0
                        If p.argomenti("GIU_CATEGORIA").inserito Then Q = Q_giudiziale(p.Classe_giudiziale, s)
                        testo = prestazioni_giudiziali(s).sigla & " - " & prestazioni_giudiziali(s).descrizione
                        ' Site staff count once per person: two operative directors of 0.1 give 0.2.
                        If s = 85 Then Q = Q * p.num_addetti85 : testo &= ": n. " & p.num_addetti85 & " direttori operativi"
                        If s = 86 Then Q = Q * p.num_addetti86 : testo &= ": n. " & p.num_addetti86 & " ispettori di cantiere"
                        modC1.DrawRow(False, 4, dove, testo, Q)
                        Qk(k) = Qk(k) + Q
                    End If
                Next
                TOTALE = TOTALE + Qk(k)
            End If
        Next
        If TOTALE > 0 Then
            modC1.DrawRow(False, 4, dove, "Totale", TOTALE, True)
        End If

        'SPESE
        modC1.DrawRow(False, 0, dove, vbCrLf, "")
        If p.argomenti("GIU_SPESE_DOC").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_SPESE_DOC")
            modC1.DrawRow(False, 0, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", Format(p.eSpese_documentate, "#,##0.00"))
        End If

        ' The fee needs V (through P), the grade and at least one service with its Q.
        If p.P > 0 And G > 0 And TOTALE > 0 Then
            modC1.DrawRow(True, 0, dove, "DETERMINAZIONE DEL COMPENSO (DM 140/2012)" & vbCrLf, "")
            ' CP = V x P x G x sum of Q, P in percent: 100,000 x 13 % x 1.15 x 0.32 = 4,784.00.
            p.etotale = Euro(d * p.P * G * TOTALE / 100)
            p.eimponibile_per_ra = p.etotale
            modC1.DrawRow(False, 1, dove, "V x P x G x Q = € " & Format(d, "#,##0.00") & " x " & p.P & " % x " & G & " x " & TOTALE & " = ", Format(p.etotale, "#,##0.00"))
            modC1.DrawRow(False, 1, dove, vbCrLf, "")
            ' The same formula on each group's Q, for the table of fees by phase (frmReorder).
            For k = 1 To 12
                p.eImponibile_suddiviso(k) = Euro(d * p.P * G * Qk(k) / 100)
            Next
        End If
        ev_riporto = p.etotale
        p.eimponibile = p.etotale

        If p.argomenti("GIU_SPESE_DOC").inserito Then
            ' Documented expenses enter the total only when there is a fee.
            If p.eimponibile > 0 Then
                modC1.DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "")
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.eSpese_documentate, "#,##0.00") & " = ", Format(p.eSpese_documentate, "#,##0.00"))
                modC1.DrawRow(False, 1, dove, "", Format(p.eimponibile + p.eSpese_documentate, "#,##0.00"), True)
                p.etotale = p.etotale + p.eSpese_documentate
                ev_riporto = p.etotale
                p.eSolo_spese = p.eSpese_documentate
                p.eImponibile_suddiviso(14) = p.eSpese_documentate
            End If
        End If

        ' eimponibile is fee plus expenses, before contributions and VAT: the summary adds it up.
        p.eimponibile = p.etotale
        modC1.DrawRow(False, 1, dove, vbCrLf, "")

        If p.argomenti("GIU_4").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_4")
            modC1.DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "")
            If p.etotale > 0 Then
                p.ec4 = Euro(p.etotale * 0.04)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.ec4, "#,##0.00"))
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.ec4, "#,##0.00"), True)
                p.etotale = p.etotale + p.ec4
                ' The withholding is then taken on fee, expenses and this 4%.
                p.eimponibile_per_ra = p.etotale
            End If
        Else
            p.ec4 = 0
        End If
        ev_riporto = p.etotale

        If p.argomenti("GIU_INARCASSA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_INARCASSA")
            modC1.DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "")
            If p.etotale > 0 Then
                p.eInarcassa = Euro(p.etotale * 0.04)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x 4 % = ", Format(p.eInarcassa, "#,##0.00"))
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.eInarcassa, "#,##0.00"), True)
                p.etotale = p.etotale + p.eInarcassa
            End If
        Else
            p.eInarcassa = 0
        End If
        ev_riporto = p.etotale

        If p.argomenti("GIU_IVA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_IVA")
            modC1.DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "")
            If p.etotale > 0 Then
                p.eIva = Euro(p.etotale * perc_iva)
                modC1.DrawRow(False, 1, dove, "€ " & Format(p.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(p.eIva, "#,##0.00"))
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale + p.eIva, "#,##0.00"), True)
                p.etotale = p.etotale + p.eIva
            End If
        Else
            p.eIva = 0
        End If
        ev_riporto = p.etotale

        If p.argomenti("GIU_RITENUTA").inserito Then
            modC1.DrawHandle(dove, 10, mmY(modC1.Y_foglio_attuale), l, "GIU_RITENUTA")
            modC1.DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "")
            If p.etotale > 0 Then
                ' Taken on eimponibile_per_ra, so INARCASSA and VAT are not withheld.
                p.eRitenuta = Euro(p.eimponibile_per_ra * 0.2)
                modC1.DrawRow(False, 5, dove, "€ " & Format(p.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(p.eRitenuta, "#,##0.00"))
                modC1.DrawRow(False, 1, dove, "", Format(p.etotale - p.eRitenuta, "#,##0.00"), True)
                p.etotale = p.etotale - p.eRitenuta
            End If
        Else
            p.eRitenuta = 0
        End If
        ev_riporto = p.etotale

        ' Notes on missing inputs, on screen only.
        If dove = 1 Then
            modC1.DrawRow(False, 1, dove, vbCrLf, "")
            If Not p.argomenti("GIU_IMPORTO_DELLE_OPERE").inserito Then modC1.DrawRow(True, 0, dove, "NB: Inserite il valore dell'opera.", "") : Problemi += 1
            If Not p.argomenti("GIU_CATEGORIA").inserito Then modC1.DrawRow(True, 0, dove, "NB: Inserite la descrizione funzionale delle opere.", "") : Problemi += 1
            If Not prestazioni Then modC1.DrawRow(True, 0, dove, "NB: Inserite le prestazioni.", "") : Problemi += 1
            If Not p.argomenti("GIU_SPESE_DOC").inserito Then modC1.DrawRow(True, 0, dove, "NB: Inserite le spese.", "") : Problemi += 1
            modC1.CloseDoc(dove)
        End If

    End Sub

    ''' <summary>
    ''' Q of service s (tavola Z-2 of DM 140/2012) in the column of the class of works, by the same
    ''' class ranges as Verifica_parametri. 0 means the service does not apply to the class.
    ''' </summary>
    Private Function Q_giudiziale(ByVal classe As Integer, ByVal s As Integer) As Double
        Select Case classe
            Case 1 To 8 : Return prestazioni_giudiziali(s).perc_edilizia
            Case 9 To 11 : Return prestazioni_giudiziali(s).perc_strutture
            Case 12 To 17 : Return prestazioni_giudiziali(s).perc_impianti
            Case 18 To 21 : Return prestazioni_giudiziali(s).perc_viabilità
            Case 22 To 23 : Return prestazioni_giudiziali(s).perc_idraulica
            Case 24 To 26 : Return prestazioni_giudiziali(s).perc_tlc
            Case 27 To 34 : Return prestazioni_giudiziali(s).perc_paesaggio
            Case 35 : Return prestazioni_giudiziali(s).perc_territorio
        End Select
        Return 0
    End Function

End Module
