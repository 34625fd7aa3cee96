' Builds a private-client fee statement for the active parcella of a clsLavoro, drawing one row at
' a time through DrawRow and DrawHandle onto either the on-screen or the print document. Each
' section appears only when its argument key is flagged inserito in the parcella's argomenti.
' Amounts computed early feed later ones: the works amount and the table A percentage give the
' base fee, and the table B partial rates scale it. Surcharges, expenses, pension contributions,
' VAT and withholding are then added to or taken from running totals kept on the parcella, and
' ev_riporto follows the latest total. Inconsistent argument combinations stop the statement with
' a message, close the document and remove the offending argument through Esegui_macro.
Partial Module modTExec


	''' <summary>
	''' The drawing target is set by dove: 1 opens the screen document first and closes it at the
	''' end, 2 switches bb to the print form's document. The steps must run top to bottom, because
	''' later amounts read locals filled earlier, such as totale_aliq_parz, ev_onorario,
	''' ope_perc_compensi and perc_aliq_Ea.
	''' </summary>
	Public Sub T_Aggiorna_parcella_privati(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
		'Inserisce i valori relativi all'oggetto della prestazione e alle diverse categorie in base alla classificazione
		'stabilita attraverso le descrizioni
		Dim importo_frazionato_solo_spese As Boolean, totale_aliq_parz As Double
		' orec is declared As Object, so every member below is resolved at run time. Because VB
		' names are case-insensitive, percentuale_importo_linkato and Percentuale_Importo_Linkato
		' reach the same member.
		Dim orec As Object
		' ope_totale_opere is the works amount that every fee formula multiplies.
		' ope_perc_compensi holds the fee share of items a) and b), and ope_onorario holds the
		' partial-assignment add-on.
		Dim ope_totale_opere, ope_onorario, ope_perc_compensi As Decimal
		' ev_maggiorazione is reused as scratch: first as a sum of table B rates, later as each
		' computed surcharge amount. maggiorazione_stralcio sums the rates of the executive-design
		' items c), c1), d), e) and f).
		Dim ev_maggiorazione, maggiorazione_stralcio, totale_maggiorazione As Double

		' ev_onorario is the fee share of item g) and is the base of the art.17 surcharge.
		' ev_perc_compensi is the base fee from which urgency, suspension and the second art.21
		' surcharge are computed.
		Dim ev_onorario, ev_perc_compensi As Decimal

		Dim bb As Object = frmTarifa.c1p.Document

		Dim eval_spese As Decimal
		' perc_aliq_Ea holds the fee share of items a), c) and l), the base of the third art.21
		' surcharge. perc_aliq_Es is reused as the scaled works amount tested against the DM 2001
		' thresholds.
		Dim perc_aliq_Es, perc_aliq_Ea, importo_base_spese_detraibili As Decimal
		' Records whether any executive-design item was ticked; the stralcio surcharge is refused
		' without it.
		Dim Progetto_esec As Boolean

		Select Case dove
			Case 1
				OpenDoc(dove, False)
			Case 2
				bb = frmPrint.c1p.Document

		End Select

		'oggetto della prestazione
		If l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
			' The header depends on OPE_OGGETTO of the first parcella, not of the active one.
			Scrivi_intestazione(dove, l)
		End If

		' All later reads and writes go through orec, the parcella selected by l.parcella_attiva.
		' ev_riporto is not local to this method: it is cleared next and reassigned after each
		' step that changes a running total.
		orec = l.parcelle(l.parcella_attiva)
		'Serve per calcolare il riporto
		ev_riporto = 0

		'Descrizione della prestazione
		'inserisce l'oggetto della prestazione
		If orec.argomenti("PRI_OGGETTO").inserito Then
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_OGGETTO")
			DrawRow(False, 1, dove, "Oggetto della prestazione: " & vbCrLf & orec.oggetto & vbCrLf & vbCrLf, "", False)
		End If

		'inserisce i riferimenti
		If orec.argomenti("PRI_RIFERIMENTI").inserito Then
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_RIFERIMENTI")
			DrawRow(False, 1, dove, "Descrizione della prestazione: " & vbCrLf & orec.Riferimenti & vbCrLf & vbCrLf, "", False)
		End If
		'inserisce l'importo delle opere se è indicato
		If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito Then
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_IMPORTO_DELLE_OPERE")
			' A linked percentage applies only when the first parcella carries OPE_OGGETTO. The
			' active parcella's works amount is then recomputed from the job total on every run.
			' Example: a total of 200,000 with Percentuale_Importo_Linkato 85 stores 170,000.
			If l.parcelle(1).argomenti("OPE_OGGETTO").inserito And orec.Percentuale_Importo_Linkato > 0 Then
				orec.eImporto_delle_opere = Euro(CDec(l.eImporto_delle_opere * orec.Percentuale_Importo_Linkato / 100))
				' In Italian, numbers from 80 to 89 begin with a vowel when read aloud, hence
				' "all'" instead of "al".
				If orec.percentuale_importo_linkato >= 80 And orec.percentuale_importo_linkato < 90 Then
					DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & " pari all'" & Euro(CDec(orec.Percentuale_Importo_Linkato)) & "% del totale delle opere: ", Format(orec.eImporto_delle_opere, "#,##0.00"), False)
				Else
					DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria," & vbCrLf & " pari al " & Euro(CDec(orec.Percentuale_Importo_Linkato)) & "% del totale delle opere: ", Format(orec.eImporto_delle_opere, "#,##0.00"), False)
				End If
			Else
				DrawRow(False, 1, dove, "Importo delle opere utilizzato per il calcolo della percentuale tariffaria: ", Format(orec.eImporto_delle_opere, "#,##0.00"), False)
			End If
		End If
		' perc_parz defaults to 100 on every run and is recomputed only when a partial amount is
		' present.
		orec.perc_parz = 100
		If orec.argomenti("PRI_IMPORTO_PARZIALE").inserito Then
			' The zero test keeps the division from running on an empty works amount. Example: a
			' partial amount of 30,000 out of 120,000 gives 25, while 130,000 out of 120,000 gives
			' about 108.33 and is rejected below.
			If orec.eImporto_delle_opere <> 0 Then orec.perc_parz = Euro(CDec(((orec.eImporto_parziale / orec.eImporto_delle_opere) * 100)))
			If orec.perc_parz > 100 Then
				' The same abort pattern is used for each rejection: show the message, close the
				' document (here only the screen's), remove the offending argument through a
				' macro, then leave.
				frmMsg.Label1.Text = "L'importo parziale delle opere non può superare il totale."
				frmMsg.ShowDialog()
				If dove = 1 Then CloseDoc(dove)
				Esegui_macro("togli argomento ""PRI_IMPORTO_PARZIALE"" ")
				Exit Sub
			End If
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_IMPORTO_PARZIALE")
			' Only values 0, 1 and 2 of motivo_importo_parziale draw a row. Any other value draws
			' nothing, but the partial amount still replaces the total at the next step.
			Select Case orec.motivo_importo_parziale
				Case Is = 0
					DrawRow(False, 1, dove, "Importo delle opere relative allo Stato di Avanzamento dei Lavori", Format(orec.eImporto_parziale, "#,##0.00"), False)
				Case Is = 1
					DrawRow(False, 1, dove, "Importo delle opere progettate e non eseguite (rif art. 22 Legge 143/49)", Format(orec.eImporto_parziale, "#,##0.00"), False)
				Case Is = 2
					DrawRow(False, 1, dove, "Importo delle opere relative a questa fase", Format(orec.eImporto_parziale, "#,##0.00"), False)
			End Select
		End If
		ope_totale_opere = orec.eImporto_delle_opere

		' From here on every percentage fee is computed on the partial amount when one is given.
		' The warning below and the 2,582,284.50 display choice still test eImporto_delle_opere.
		If orec.argomenti("PRI_IMPORTO_PARZIALE").inserito Then ope_totale_opere = orec.eImporto_parziale
		' The warning only informs: the statement continues and the fee is still computed as a
		' percentage.
		If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.eImporto_delle_opere > 0 And orec.eImporto_delle_opere < 25822.84 Then
			frmMsg.Label1.Text = "Per importi delle opere minori di € 25.822,84, gli onorari vanno calcolati non a percentuale ma a discrezione"
			frmMsg.ShowDialog()
		End If
		DrawRow(False, 1, dove, vbCrLf, "", False)
		If orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_CLASSE_E_CATEGORIA")
			DrawRow(False, 1, dove, "Classe e categoria delle opere: " & Substr("(*)", "", orec.Descrizione_classe_categoria), "", False)

			'assegna la colonna minima di riferimento per il calcolo della percentuale (tab. A legge 143/49)
			Select Case orec.Classe_categoria
				' Classe_categoria picks the table B column used for every partial rate below; for
				' example, category 6 or 7 gives column 3 and 17 gives column 6. A value outside 0
				' to 26 matches no case and leaves colonna_B as it was.
				Case Is = 0
					l.parcelle(l.parcella_attiva).colonna_B = 0
				Case Is = 1, 2, 3, 4
					l.parcelle(l.parcella_attiva).colonna_B = 1
				Case Is = 5
					l.parcelle(l.parcella_attiva).colonna_B = 2
				Case Is = 6, 7
					l.parcelle(l.parcella_attiva).colonna_B = 3
				Case Is = 8, 9, 10, 11, 12, 13
					l.parcelle(l.parcella_attiva).colonna_B = 4
				Case Is = 14, 15, 16
					l.parcelle(l.parcella_attiva).colonna_B = 5
				Case Is = 17
					l.parcelle(l.parcella_attiva).colonna_B = 6
				Case Is = 18, 19
					l.parcelle(l.parcella_attiva).colonna_B = 7
				Case Is = 20, 21, 22
					l.parcelle(l.parcella_attiva).colonna_B = 8
				Case Is = 23
					l.parcelle(l.parcella_attiva).colonna_B = 9
				Case Is = 24, 25, 26
					l.parcelle(l.parcella_attiva).colonna_B = 10
			End Select
		Else

			' Without a class and category, column 0 is used for all table B lookups.
			l.parcelle(l.parcella_attiva).colonna_B = 0
		End If
		'Calcola la percentuale corrispondente alla prestazione completa (tabella A legge 143/49)

		If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then

			' This call comes before every use of percentuale_prestazione_completa,
			' percentuale_fino_a_5mld and percentuale_oltre_5mld in this method.
			Calcola_percentuale_antica2(l.parcelle(l.parcella_attiva))
			' Above 2,582,284.50 two rates are shown, one for the amount up to that threshold and
			' one for the excess. The fee formulas further down split the amount the same way.
			If orec.eImporto_delle_opere <= 2582284.5 Then
				DrawRow(False, 2, dove, "Percentuale corrispondente alla prestazione completa, vedi tab.A della Legge 143 del 2.03.1949: ", Format(orec.percentuale_prestazione_completa, "#.###0"), False)
			Else
				DrawRow(False, 1, dove, "Percentuale corrispondente alla prestazione completa:", "", False)
				DrawRow(False, 2, dove, " - fino a € 2.582.284,50 di importo delle opere : ", Format(orec.percentuale_fino_a_5mld, "#.###0"), False)
				DrawRow(False, 2, dove, " - oltre € 2.582.284,50 di importo delle opere : ", Format(orec.percentuale_oltre_5mld, "#.###0"), False)
			End If
		End If
		If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
			DrawRow(False, 1, dove, vbCrLf, "", False)
			DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_ALIQUOTE_PARZIALI")
			' totale_aliq_parz is the sum of the ticked table B rates and is used later as a
			' multiplier of the full-service fee.
			totale_aliq_parz = 0
			DrawRow(False, 4, dove, "Aliquote parziali, vedi tab.B della Legge 143 del 2.03.1949: " & vbCrLf, "", False)
			' The flag starts True and is cleared by each ticked item from a) to h). It stays True
			' only when nothing but i) and/or l) is ticked, or when no item is ticked at all.
			importo_frazionato_solo_spese = True
			If orec.Parz_A = 1 Then DrawRow(False, 4, dove, "a) Progetto di massima", Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False
			If orec.Parz_B = 1 Then DrawRow(False, 4, dove, "b) Preventivo sommario", Tabella_B(2, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(2, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False
			' Any executive-design item among c), c1), d), e) and f) sets Progetto_esec and
			' restarts the stralcio rate sum, which the lines for those items then build up.
			If orec.Parz_C + orec.Parz_CE + orec.Parz_D + orec.Parz_E + orec.Parz_F > 0 Then Progetto_esec = True : maggiorazione_stralcio = 0
			If orec.Parz_C = 1 Then DrawRow(False, 4, dove, "c) Progetto esecutivo", Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False : maggiorazione_stralcio += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B)
			' Items c1) and g1) count half the rate of c) and g), both in the printed row and in
			' the sums.
			If orec.Parz_CE = 1 Then DrawRow(False, 4, dove, "c1) Progetto di concessione edilizia (50% prog. esec.)", Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B) / 2, False) : totale_aliq_parz += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B) / 2 : importo_frazionato_solo_spese = False : maggiorazione_stralcio += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B) / 2
			If orec.Parz_D = 1 Then DrawRow(False, 4, dove, "d) Preventivo particolareggiato", Tabella_B(4, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(4, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False : maggiorazione_stralcio += Tabella_B(4, l.parcelle(l.parcella_attiva).colonna_B)
			If orec.Parz_E = 1 Then DrawRow(False, 4, dove, "e) Particolari costruttivi e decorativi", Tabella_B(5, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(5, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False : maggiorazione_stralcio += Tabella_B(5, l.parcelle(l.parcella_attiva).colonna_B)
			If orec.Parz_F = 1 Then DrawRow(False, 4, dove, "f) Capitolati e contratti", Tabella_B(6, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(6, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False : maggiorazione_stralcio += Tabella_B(6, l.parcelle(l.parcella_attiva).colonna_B)
			If orec.Parz_G1 = 1 Then DrawRow(False, 4, dove, "g1) Direzione artistica (50% della DL)", Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B) / 2, False) : totale_aliq_parz += Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B) / 2 : importo_frazionato_solo_spese = False
			If orec.Parz_G2 = 1 Then DrawRow(False, 4, dove, "g) Direzione lavori", Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False
			If orec.Parz_H = 1 Then DrawRow(False, 4, dove, "h) Prove di officina", Tabella_B(8, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(8, l.parcelle(l.parcella_attiva).colonna_B) : importo_frazionato_solo_spese = False
			' Items i) and l) add their rate but leave importo_frazionato_solo_spese unchanged.
			If orec.Parz_I = 1 Then DrawRow(False, 4, dove, "i) Assistenza al collaudo", Tabella_B(9, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(9, l.parcelle(l.parcella_attiva).colonna_B)
			If orec.Parz_L = 1 Then DrawRow(False, 4, dove, "l) Liquidazione", Tabella_B(10, l.parcelle(l.parcella_attiva).colonna_B), False) : totale_aliq_parz += Tabella_B(10, l.parcelle(l.parcella_attiva).colonna_B)

			' The total row is drawn only with a class and category, but the sum above is kept
			' either way.
			If orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then DrawRow(False, 4, dove, "Totale aliquote parziali", totale_aliq_parz, True)
		Else
			' With no partial rates, the 50% case of incarico parziale cannot be chosen.
			importo_frazionato_solo_spese = False
		End If

		'inserisce le maggiorazioni se presenti
		If orec.argomenti("PRI_ART_17").inserito Or orec.argomenti("PRI_ART_21").inserito Or orec.argomenti("PRI_URGENZA").inserito Or orec.argomenti("PRI_STRALCIO").inserito Or orec.argomenti("PRI_SOSPENSIONE_INCARICO").inserito Then DrawRow(False, 3, dove, vbCrLf & "Maggiorazioni :", "", False)
		If orec.argomenti("PRI_INCARICO_PARZIALE").inserito Then
			' A sum of exactly 1 means the whole service was ticked, so a partial-assignment
			' surcharge is refused.
			If totale_aliq_parz = 1 Then
				frmMsg.Label1.Text = "Non è possibile inserire la maggiorazione perchè sono state indicate tutte le prestazioni"
				frmMsg.ShowDialog()
				CloseDoc(dove)
				Esegui_macro("togli argomento ""PRI_INCARICO_PARZIALE"" ")
				Exit Sub
			End If
		End If
		If orec.argomenti("PRI_INCARICO_PARZIALE").inserito Then
			If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
				' There are three outcomes. If only i) and/or l) are ticked, the surcharge is 50%.
				' A sum from 0.8 up to just under 1 is raised to a full rate of 1 and no surcharge
				' is shown. Any other sum, or no partial rates at all, gives 25%. Example: rates
				' summing to 0.85 become 1, while rates summing to 0.6 show 25.
				If importo_frazionato_solo_spese Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_INCARICO_PARZIALE")
					DrawRow(False, 3, dove, "Maggiorazione per incarico parziale, vedi art.18 della Legge n.143 del 2.03.1949:", "50", False)
				Else
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_INCARICO_PARZIALE")
					If totale_aliq_parz >= 0.8 And totale_aliq_parz < 1 Then
						' Raising totale_aliq_parz here also raises the base fee below, which
						' multiplies by it. It also makes the later incarico parziale amount step
						' skip, because the sum is no longer below 1.
						totale_aliq_parz = 1
						DrawRow(False, 4, dove, "Aliquota di parzializzazione modificata ai sensi dell'art 16 della Legge n.143 del 2.03.1949:", 1, False)
					Else
						DrawRow(False, 3, dove, "Maggiorazione per incarico parziale, vedi art.18 della Legge n.143 del 2.03.1949:", 25, False)
					End If
				End If
			Else
				DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_INCARICO_PARZIALE")
				DrawRow(False, 3, dove, "Maggiorazione per incarico parziale, vedi art.18 della Legge n.143 del 2.03.1949:", 25, False)
			End If
		End If
		' ev_onorario is the fee share of direction of works g): works amount times the table A
		' percentage times the g) rate, divided by 100.
		If orec.argomenti("PRI_ART_17").inserito Then
			If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
				' ev_maggiorazione is still 0 here when item g) is not ticked. ev_onorario then
				' stays 0, and the art.17 amount is skipped later.
				If orec.Parz_G2 = 1 Then ev_maggiorazione = Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B)
				ev_onorario = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			Else
				' Without partial rates the whole service is assumed, so item g) always counts.
				ev_maggiorazione = Tabella_B(7, l.parcelle(l.parcella_attiva).colonna_B)
				ev_onorario = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			End If
		End If
		' Art.17 is rejected when partial rates were chosen without item g). The whole rest of the
		' statement sits in the Else, so after the argument is removed nothing further is drawn.
		If orec.argomenti("PRI_ART_17").inserito And Not (orec.Parz_G2 = 1 Or totale_aliq_parz = 0) Then
			frmMsg.Label1.Text = "Non sono indicate prestazioni di Direzione Lavori, la maggiorazione è inapplicabile"
			frmMsg.ShowDialog()
			CloseDoc(dove)
			Esegui_macro("togli argomento ""PRI_ART_17"" ")
		Else
			' From here each surcharge row only declares its rate. The amounts are computed in the
			' DETERMINAZIONE DELL'ONORARIO block further down, in the same order.
			If orec.argomenti("PRI_ART_17").inserito Then
				orec.esistono_maggiorazioni = True
				DrawRow(False, 1, dove, vbCrLf, "", False) : DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_ART_17")
				DrawRow(False, 3, dove, "Maggiorazioni in base all'art.17 della Legge 143/1949, per Direzione Lavori particolarmente impegnativa:", orec.Magg_DL_impegnativa, False)
			End If
			' ope_perc_compensi is the fee share of items a) and b), matching the first art.21
			' label, which restricts that surcharge to those items. Without partial rates both
			' items are counted.
			If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
				ev_maggiorazione = 0
				If orec.Parz_A = 1 Then ev_maggiorazione += Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B)
				If orec.Parz_B = 1 Then ev_maggiorazione += Tabella_B(2, l.parcelle(l.parcella_attiva).colonna_B)
				ope_perc_compensi = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			Else
				ev_maggiorazione = 0
				ev_maggiorazione += Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B)
				ev_maggiorazione += Tabella_B(2, l.parcelle(l.parcella_attiva).colonna_B)

				ope_perc_compensi = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			End If
			' perc_aliq_Ea is the fee share of items a), c) and l), matching the third art.21
			' label.
			If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
				ev_maggiorazione = 0
				If orec.Parz_A = 1 Then ev_maggiorazione += Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B)
				If orec.Parz_C = 1 Then ev_maggiorazione += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B)
				If orec.Parz_L = 1 Then ev_maggiorazione += Tabella_B(10, l.parcelle(l.parcella_attiva).colonna_B)
				perc_aliq_Ea = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			Else
				ev_maggiorazione = 0
				ev_maggiorazione += Tabella_B(1, l.parcelle(l.parcella_attiva).colonna_B)
				ev_maggiorazione += Tabella_B(3, l.parcelle(l.parcella_attiva).colonna_B)
				ev_maggiorazione += Tabella_B(10, l.parcelle(l.parcella_attiva).colonna_B)
				perc_aliq_Ea = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
			End If

			If orec.argomenti("PRI_ART_21").inserito Then
				orec.esistono_maggiorazioni = True
				DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_ART_21")

				DrawRow(False, 0, dove, "Maggiorazioni in base all'art.21 della Legge 143/1949: ", "", False)
				' Each of the three art.21 rates draws its own row only when it is above zero.
				If (orec.art_21_1 > 0) Then
					DrawRow(False, 3, dove, " - per soluzioni diverse e distinte richieste dal committente, applicata alle sole voci a) e b) della tab.B (prog. preliminare):", orec.art_21_1, False)
				End If
				If (orec.art_21_2 > 0) Then
					DrawRow(False, 3, dove, " - elaborati superiori al normale, per difficoltà di progetto e di  esecuzione o per particolari prescrizioni di legge:", orec.art_21_2, False)
				End If
				If (orec.art_21_3 > 0) Then
					DrawRow(False, 3, dove, " - maggiori prestazioni di assistenza ai lavori dovute a interventi  di trasformazione di fabbricati e impianti, applicata alle prestazioni alle sole voci a), c) e l) della tab.B:", orec.art_21_3, False)
				End If
			End If

			' Urgency and suspension print fixed rates, 15 and 25, which match the constants used
			' in the amounts below.
			If orec.argomenti("PRI_URGENZA").inserito Then
				orec.esistono_maggiorazioni = True
				DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_URGENZA")
				DrawRow(False, 3, dove, "Diritti di urgenza, in base all'art.2 della Legge 143/1949", "15", False)
			End If
			' Stralcio needs both a partial works amount and at least one executive-design item.
			' If either is missing, the run aborts like the other rejections.
			If orec.argomenti("PRI_STRALCIO").inserito Then
				If orec.argomenti("PRI_IMPORTO_PARZIALE").inserito Then
					If Progetto_esec Then
						DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_STRALCIO")
						DrawRow(False, 3, dove, "Maggiorazione per stralcio del progetto esecutivo, vedi art.10 DM 22608/1955:", "25", False)
					Else
						frmMsg.Label1.Text = "Impossibile inserire la maggiorazione per stralcio, non sono indicate le prestazioni del progetto esecutivo"
						frmMsg.ShowDialog()
						CloseDoc(dove)
						Esegui_macro("togli argomento ""PRI_STRALCIO"" ")
						Exit Sub
					End If
				Else
					frmMsg.Label1.Text = "Prima di inserire la maggiorazione per stralcio, indicate l'importo parziale delle opere stralciate"
					frmMsg.ShowDialog()
					CloseDoc(dove)
					Esegui_macro("togli argomento ""PRI_STRALCIO"" ")
					Exit Sub
				End If

			End If
			If orec.argomenti("PRI_SOSPENSIONE_INCARICO").inserito Then
				orec.esistono_maggiorazioni = True
				DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_SOSPENSIONE_INCARICO")
				DrawRow(False, 3, dove, "Maggiorazione per sospensione incarico, vedi art.18 della Legge n.143 del 2.03.1949:", "25", False)
			End If
			'inserisce le spese e gli accessori
			If orec.argomenti("PRI_SPESE_L143").inserito And orec.argomenti("PRI_SPESE_DOC").inserito Then
				' Percentage expenses and documented expenses exclude each other. As with art.17,
				' the rest of the statement lies in the Else, so once PRI_SPESE_DOC is removed
				' nothing else is drawn.
				frmMsg.Label1.Text = "Impossibile esporre spese sia documentate che a percentuale"
				frmMsg.ShowDialog()
				CloseDoc(dove)
				Esegui_macro("togli argomento ""PRI_SPESE_DOC"" ")
			Else
				DrawRow(False, 1, dove, vbCrLf, "", False)

				If orec.argomenti("PRI_SPESE_L143").inserito Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_SPESE_L143")
					DrawRow(False, 7, dove, "Rimborso delle spese e dei compensi accessori, in percentuale, vedi art.13 comma 2 della legge 143/1949: ", orec.percentuale_spese_L143, False)
				End If
				'ripristina la variabile alla percentuale standard
				orec.percentuale_spese_DM2001 = 0
				' The DM 2001 expense rate is looked up from the works amount scaled by 1936.27.
				' It is 30 up to 50,000,000, 15 from 100,000,000,000, and falls linearly in
				' between, reaching exactly 30 at the lower bound. Example: 50,000,000,000 gives
				' 15 + 15 × 50,000,000,000 / 99,950,000,000, about 22.50.
				perc_aliq_Es = CDec(orec.eimporto_delle_opere * 1936.27)
				' The DM 2001 row is drawn only when sotto_versione is 2 or 3. For any other
				' value, percentuale_spese_DM2001 stays at the 0 set above.
				Select Case sotto_versione

					Case Is = 2, 3
						If orec.argomenti("PRI_SPESE_DM2001").inserito Then
							DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_SPESE_DM2001")
							If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito Then
								Select Case sotto_versione
									Case Is = 2, 3
										Select Case perc_aliq_Es
											Case Is = 0
												orec.percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - perc_aliq_Es) / 99950000000.0
											Case Is <= 50000000
												orec.percentuale_spese_DM2001 = 30
											Case Is >= 100000000000
												orec.percentuale_spese_DM2001 = 15
											Case Else
												orec.percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - perc_aliq_Es) / 99950000000.0
										End Select
									Case Else
										Select Case perc_aliq_Es
											Case Is <= 50000000
												orec.percentuale_spese_DM2001 = 30
											Case Is >= 100000000000
												orec.percentuale_spese_DM2001 = 15
											Case Else
												orec.percentuale_spese_DM2001 = 15 + 15 * (100000000000.0 - perc_aliq_Es) / 99950000000.0
										End Select
								End Select
								' The rate is only printed; this method computes no amount from
								' percentuale_spese_DM2001.
								DrawRow(False, 1, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", orec.percentuale_spese_DM2001 & " % ", False)
							Else
								' Without a works amount there is nothing to scale, so the rate
								' stays 0 and the row shows no value.
								orec.percentuale_spese_DM2001 = 0
								DrawRow(False, 1, dove, "Rimborso delle spese e dei compensi accessori, in percentuale sull'onorario, vedi art.3 comma 1 del DM 4.04.2001: ", "", False)
							End If

						End If

				End Select

				If orec.argomenti("PRI_SPESE_DOC").inserito Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_SPESE_DOC")
					'per le spese documentate non prevede percentuali
					DrawRow(False, 0, dove, "Rimborso delle spese e dei compensi accessori, come da documentazione allegata.", "", False)
				End If


				' The fee block needs the works amount and the class/category, plus a positive
				' totale_maggiorazione or totale_aliq_parz. Otherwise the base fee, eOnorario_base
				' and eSolo_spese are zeroed, and the amount steps below add nothing, since they
				' test eimponibile > 0 or multiply it.
				If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito And (totale_maggiorazione > 0 Or totale_aliq_parz > 0) Then
					DrawRow(True, 0, dove, vbCrLf & "DETERMINAZIONE DELL'ONORARIO" & vbCrLf, "", False)
					If Not orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then

						' Up to 2,582,284.50 the fee is a single product; above it, the threshold
						' part and the excess each use their own rate. Example: 3,000,000 at rates
						' 5 and 4 gives 129,114.225 + 16,708.62, about 145,822.85.
						If CDbl(ope_totale_opere) <= 2582284.5 Then
							ev_perc_compensi = Euro(CDec((ope_totale_opere * orec.percentuale_prestazione_completa) / 100))

							DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
							DrawRow(False, 1, dove, "€ " & Format(ope_totale_opere, "#,##0.00") & " x " & Format(orec.percentuale_prestazione_completa, "##0.0000") & " % = ", Format(ev_perc_compensi, "#,##0.00"), False)
						Else
							ev_perc_compensi = Euro(CDec(2582284.5 * orec.percentuale_fino_a_5mld / 100 + ((CDbl(ope_totale_opere) - 2582284.5) * orec.percentuale_oltre_5mld / 100)))
							DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
							DrawRow(False, 1, dove, "€ 2.582.284,50 x " & Format(orec.percentuale_fino_a_5mld, "##0.0000") & " % +  € " & Format(CDbl(ope_totale_opere) - 2582284.5, "#,##0.00") & " x " & Format(orec.percentuale_oltre_5mld, "##0.0000") & " % = ", Format(ev_perc_compensi, "#,##0.00"), False)
						End If

					Else
						' With partial rates the same fee is multiplied by totale_aliq_parz.
						' Example: 200,000 at 6% with rates summing to 0.5 gives 200,000 × 6 × 0.5
						' / 100 = 6,000.
						If CDbl(ope_totale_opere) <= 2582284.5 Then

							ev_perc_compensi = Euro(CDec((ope_totale_opere * totale_aliq_parz * orec.percentuale_prestazione_completa) / 100))

							DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
							DrawRow(False, 1, dove, "€ " & Format(ope_totale_opere, "#,##0.00") & " x " & Format(orec.percentuale_prestazione_completa, "##0.0000") & " % x " & Format(totale_aliq_parz, "0.0000") & " =", Format(ev_perc_compensi, "#,##0.00"), False)
						Else
							ev_perc_compensi = Euro(CDec(((2582284.5 * orec.percentuale_fino_a_5mld / 100) + ((CDbl(ope_totale_opere) - 2582284.5) * orec.percentuale_oltre_5mld / 100)) * totale_aliq_parz))

							DrawRow(False, 0, dove, "Compensi a percentuale sull'importo delle opere:", "", False)
							DrawRow(False, 1, dove, "(€ 2.582.284,50 x " & Format(orec.percentuale_fino_a_5mld, "##0.0000") & " % + € " & Format(CDbl(ope_totale_opere) - 2582284.5, "#,##0.00") & " x " & Format(orec.percentuale_oltre_5mld, "##0.0000") & " %) x " & Format(totale_aliq_parz, "0.0000") & " =", Format(ev_perc_compensi, "#,##0.00"), False)
						End If
					End If
					' eimponibile starts as the base fee and is the running total to which each
					' surcharge and expense below adds. eOnorario_base keeps the base fee alone on
					' the active parcella.
					orec.eimponibile = ev_perc_compensi
					l.parcelle(l.parcella_attiva).eOnorario_base = ev_perc_compensi

					'serve per visualizzarlo nei riporti
					ev_riporto = orec.eimponibile
				Else
					orec.eimponibile = 0
					l.parcelle(l.parcella_attiva).eOnorario_base = 0
					l.parcelle(l.parcella_attiva).eSolo_spese = 0
				End If

				' This amount is computed only when partial rates sum below 1. It is 50% when only
				' i) and/or l) were ticked, otherwise 25% when the sum is at most 0.8. Example: a
				' base of 10,000 with a sum of 0.6 adds 2,500, giving 12,500.
				If orec.argomenti("PRI_INCARICO_PARZIALE").inserito Then
					If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito And totale_aliq_parz < 1 Then
						If ev_perc_compensi > 0 Then
							DrawRow(False, 0, dove, "Maggiorazione per incarico parziale:", "", False)
						End If
						If importo_frazionato_solo_spese Then
							ope_onorario = Euro(CDec(orec.eimponibile * 0.5))
							If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then
								DrawRow(False, 1, dove, "€ " & Format(orec.eimponibile, "#,##0.00") & " x 50 % =", Format(ope_onorario, "#,##0.00"), False)
							End If
						Else
							If totale_aliq_parz <= 0.8 Then
								ope_onorario = Euro(CDec(orec.eimponibile * 0.25))
								If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then
									DrawRow(False, 1, dove, "€ " & Format(orec.eimponibile, "#,##0.00") & " x 25 % =", Format(ope_onorario, "#,##0.00"), False)
								End If
							Else
								ope_onorario = Euro(CDec(orec.eimponibile * (1 - totale_aliq_parz)))
								If orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito And orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then
									DrawRow(False, 1, dove, "€ " & Format(orec.eimponibile, "#,##0.00") & " x (1-" & Format(totale_aliq_parz, "0.0000") & ") / 100 =", Format(ope_onorario, "#,##0.00"), False)
								End If
							End If
						End If
						orec.eimponibile += ope_onorario
					End If
				End If

				' The heading needs only a positive eimponibile; the amount and subtotal rows
				' follow only when ev_onorario is positive.
				If orec.argomenti("PRI_ART_17").inserito And orec.eimponibile > 0 Then
					DrawRow(False, 0, dove, "Maggiorazione in base all'art.17 della Legge 143/1949, per Direzione Lavori particolarmente impegnativa:", "", False)
					If ev_onorario > 0 Then
						' Art.17 is applied to ev_onorario, the fee share of item g), not to the
						' whole fee.
						ev_maggiorazione = Euro(CDec((ev_onorario * orec.Magg_DL_impegnativa) / 100))
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						DrawRow(False, 1, dove, "€ " & Format(ev_onorario, "#,##0.00") & " x " & Format(orec.Magg_DL_impegnativa, "0") & " % = ", Format(ev_maggiorazione, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.eimponibile, "#,##0.00"), True)
					End If
				End If

				' Each art.21 rate has its own base: the first uses ope_perc_compensi (a, b), the
				' second uses the whole base fee ev_perc_compensi, and the third uses perc_aliq_Ea
				' (a, c, l). Example: a base fee of 20,000 with art_21_2 at 10 adds 2,000.
				If orec.argomenti("PRI_ART_21").inserito And (orec.eimponibile > 0) Then
					DrawRow(False, 0, dove, "Maggiorazioni in base all'art.21 della Legge 143/1949:", "", False)
					If ope_perc_compensi > 0 And orec.art_21_1 > 0 Then
						ev_maggiorazione = Euro(CDec((ope_perc_compensi * orec.art_21_1) / 100))
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						DrawRow(False, 1, dove, "€ " & Format(ope_perc_compensi, "#,##0.00") & " x " & Format(orec.art_21_1, "0") & " % = ", Format(ev_maggiorazione, "#,##0.00"), False)
					End If
					If ev_perc_compensi > 0 And orec.art_21_2 > 0 Then
						ev_maggiorazione = Euro(CDec((ev_perc_compensi * orec.art_21_2) / 100))
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						DrawRow(False, 1, dove, "€ " & Format(ev_perc_compensi, "#,##0.00") & " x " & Format(orec.art_21_2, "0") & " % = ", Format(ev_maggiorazione, "#,##0.00"), False)
					End If
					If perc_aliq_Ea > 0 And orec.art_21_3 > 0 Then
						ev_maggiorazione = Euro(CDec((perc_aliq_Ea * orec.art_21_3) / 100))
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						DrawRow(False, 1, dove, "€ " & Format(perc_aliq_Ea, "#,##0.00") & " x " & Format(orec.art_21_3, "0") & " % = ", Format(ev_maggiorazione, "#,##0.00"), False)
					End If
				End If

				If orec.argomenti("PRI_URGENZA").inserito Then
					If orec.eimponibile > 0 Then
						DrawRow(False, 0, dove, "Diritti di urgenza, in base all'art.2 della Legge 143/1949:", "", False)
						' Urgency takes 15% of the base fee ev_perc_compensi, not of the running
						' total, so earlier surcharges do not raise it. Example: a base of 20,000
						' adds 3,000.
						ev_maggiorazione = Euro(CDec((ev_perc_compensi * 15) / 100))
						DrawRow(False, 1, dove, "€ " & Format(ev_perc_compensi, "#,##0.00") & " x 15 % = ", Format(ev_maggiorazione, "#,##0.00"), False)
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
					End If
				End If
				If orec.argomenti("PRI_STRALCIO").inserito Then
					If orec.eimponibile > 0 Then
						DrawRow(False, 0, dove, "Maggiorazione per stralcio del progetto esecutivo:", "", False)
						' maggiorazione_stralcio is the sum of the executive-design rates, so the
						' surcharge is 25% of the fee share of those items. Example: 100,000 at 6%
						' with rates summing to 0.4 gives 100,000 × 6 / 100 × 0.4 × 0.25 = 600.
						ev_maggiorazione = Euro(CDec(ope_totale_opere * orec.percentuale_prestazione_completa / 100 * maggiorazione_stralcio * 0.25))
						DrawRow(False, 1, dove, "€ " & Format(ope_totale_opere, "#,##0.00") & " x " & orec.percentuale_prestazione_completa & " % x " & maggiorazione_stralcio & " x 25 % = ", Format(ev_maggiorazione, "#,##0.00"), False)
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
					End If
				End If
				If orec.argomenti("PRI_SOSPENSIONE_INCARICO").inserito Then
					If orec.eimponibile > 0 Then
						DrawRow(False, 0, dove, "Maggiorazione per sospensione incarico:", "", False)
						' Suspension uses the same base as urgency: 25% of a 20,000 base fee adds
						' 5,000.
						ev_maggiorazione = Euro(CDec((ev_perc_compensi * 25) / 100))
						DrawRow(False, 1, dove, "€ " & Format(ev_perc_compensi, "#,##0.00") & " x 25 % = ", Format(ev_maggiorazione, "#,##0.00"), False)
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
					End If
				End If
				'se non sono gia stati inseriti tutti gli oneri
				If orec.eimponibile - ev_perc_compensi > 0 Then
					DrawRow(False, 1, dove, "", Format(orec.eimponibile, "#,##0.00"), True)
				End If
				If orec.argomenti("PRI_SPESE_L143").inserito Then
					If orec.eimponibile > 0 Then
						DrawRow(False, 0, dove, "Spese e compensi accessori, a percentuale:", "", False)
						' L143 expenses are a percentage of the running total, surcharges
						' included. Example: 12,500 at 10% adds 1,250, giving 13,750; the 1,250 is
						' also stored as eSolo_spese.
						ev_maggiorazione = Euro(CDec((orec.eimponibile * orec.percentuale_spese_L143) / 100))
						DrawRow(False, 1, dove, "€ " & Format(orec.eimponibile, "#,##0.00") & " x " & orec.percentuale_spese_L143 & " % = ", Format(ev_maggiorazione, "#,##0.00"), False)
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile + ev_maggiorazione

						DrawRow(False, 1, dove, "", Format(orec.eimponibile + ev_maggiorazione, "#,##0.00"), True)
						orec.eimponibile += ev_maggiorazione
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						'serve per calcolare la ritenuta d'acconto al 20% sull'imponibile (spesa non detraibile)
						l.parcelle(l.parcella_attiva).eSolo_spese = ev_maggiorazione

						eval_spese = CDec(ev_maggiorazione)
					End If
				Else 'genera una variabile pari a zero qualora non siano previste le spese della legge 143
					' Without L143 expenses the expense fields are cleared; documented expenses
					' below may set them again.
					l.parcelle(l.parcella_attiva).eSolo_spese = 0
					eval_spese = 0
				End If
				If orec.argomenti("PRI_SPESE_DOC").inserito Then
					If orec.eimponibile > 0 Then
						DrawRow(False, 0, dove, "Spese e compensi accessori, come da documentazione allegata:", "", False)
						DrawRow(False, 1, dove, "€ " & Format(orec.eSpese_documentate, "#,##0.00") & " = ", Format(orec.eSpese_documentate, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.eimponibile + orec.eSpese_documentate, "#,##0.00"), True)
						' Documented expenses are added at face value, set eval_spese and
						' eSolo_spese, and clear the stored DM 2001 rate on the active parcella.
						orec.eimponibile += orec.eSpese_documentate
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.eimponibile
						'serve per calcolare la ritenuta d'acconto al 20% sull'imponibile (spesa documentata)
						eval_spese = orec.eSpese_documentate
						l.parcelle(l.parcella_attiva).eSolo_spese = orec.eSpese_documentate

						l.parcelle(l.parcella_attiva).percentuale_spese_DM2001 = 0
					End If
				End If

				If orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
					ev_maggiorazione = 0
					If orec.Parz_A = 1 Then ev_maggiorazione += b(1, l.parcelle(l.parcella_attiva).colonna_B)
					If orec.Parz_C = 1 Then ev_maggiorazione += b(3, l.parcelle(l.parcella_attiva).colonna_B)
					If orec.Parz_F = 1 Then ev_maggiorazione += b(6, l.parcelle(l.parcella_attiva).colonna_B)
					If orec.Parz_G = 1 Then ev_maggiorazione += b(7, l.parcelle(l.parcella_attiva).colonna_B)
					' This base is computed on the full eImporto_delle_opere, not on a partial
					' amount.
					importo_base_spese_detraibili = Euro(CDec((orec.eImporto_delle_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
				Else
					ev_maggiorazione = 0
					ev_maggiorazione += b(1, l.parcelle(l.parcella_attiva).colonna_B)
					ev_maggiorazione += b(3, l.parcelle(l.parcella_attiva).colonna_B)
					ev_maggiorazione += b(6, l.parcelle(l.parcella_attiva).colonna_B)
					ev_maggiorazione += b(7, l.parcelle(l.parcella_attiva).colonna_B)
					importo_base_spese_detraibili = Euro(CDec((orec.eImporto_delle_opere * orec.percentuale_prestazione_completa * ev_maggiorazione) / 100))
				End If

				'variabile utilizzata per l'impressione in registro anagrafico
				orec.eimponibile_per_ra = orec.eimponibile
				'variabile utilizzata per l'impressione in prima nota
				orec.etotale = orec.eimponibile

				'serve per visualizzarlo nei riporti
				ev_riporto = orec.eimponibile  'riporto + base + spese e accessori

				' From here etotale carries the amount due: eimponibile plus contributions and
				' VAT, less withholding. The art.4 contribution is also copied into
				' eimponibile_per_ra, so the withholding includes it, while INARCASSA and VAT do
				' not.
				If orec.argomenti("PRI_4").inserito Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_4")
					DrawRow(False, 0, dove, "Contributo previdenziale del 4% ai sensi dell'art.4 DL 295/96:", "", False)
					If orec.etotale > 0 Then
						orec.ec4 = Euro(CDec(orec.etotale * 0.04))
						DrawRow(False, 1, dove, "€ " & Format(orec.etotale, "#,##0.00") & " x 4 % = ", Format(orec.ec4, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.etotale + orec.ec4, "#,##0.00"), True)
						orec.etotale += orec.ec4
						orec.eimponibile_per_ra = orec.etotale
					End If
				Else
					orec.ec4 = 0
				End If
				If orec.argomenti("PRI_INARCASSA").inserito Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_INARCASSA")
					DrawRow(False, 0, dove, "Contributo previdenziale obbligatorio del 4% a favore INARCASSA:", "", False)
					If orec.etotale > 0 Then
						' INARCASSA's 4% is taken on etotale, which already includes the art.4
						' contribution when both are present.
						orec.einarcassa = Euro(CDec(orec.etotale * 0.04))
						DrawRow(False, 1, dove, "€ " & Format(orec.etotale, "#,##0.00") & " x 4 % = ", Format(orec.einarcassa, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.etotale + orec.einarcassa, "#,##0.00"), True)
						orec.etotale += orec.einarcassa
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.etotale
					End If
				Else
					orec.einarcassa = 0
				End If
				If orec.argomenti("PRI_IVA").inserito Then
					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_IVA")
					DrawRow(False, 0, dove, "I.V.A. al " & Format(perc_iva * 100, "00") & "%:", "", False)
					If orec.etotale > 0 Then
						' VAT is applied to etotale after both contributions. perc_iva is a
						' fraction, so 0.22 would print as 22.
						orec.eiva = Euro(CDec(orec.etotale * perc_iva))
						DrawRow(False, 1, dove, "€ " & Format(orec.etotale, "#,##0.00") & " x " & Format(perc_iva * 100, "00") & " % = ", Format(orec.eiva, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.etotale + orec.eiva, "#,##0.00"), True)
						orec.etotale += orec.eiva
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.etotale
					End If
				Else
					orec.eiva = 0
				End If
				If orec.argomenti("PRI_RITENUTA").inserito Then

					DrawHandle(dove, 10, mmY(Y_foglio_attuale), l, "PRI_RITENUTA")
					DrawRow(False, 0, dove, "A dedurre Ritenuta d'acconto del 20%:", "", False)
					If orec.etotale > 0 Then
						' The withholding is 20% of eimponibile_per_ra, not of etotale, and is
						' subtracted last. Example: a base of 10,000 with art.4 gives 10,400,
						' INARCASSA raises it to 10,816, and VAT at 0.22 brings it to 13,195.52.
						' The withholding is 2,080, leaving 11,115.52.
						orec.eritenuta = Euro(CDec(orec.eimponibile_per_ra * 0.2))
						DrawRow(False, 5, dove, "€ " & Format(orec.eimponibile_per_ra, "#,##0.00") & " x 20 % = ", Format(orec.eritenuta, "#,##0.00"), False)
						DrawRow(False, 1, dove, "", Format(orec.etotale - orec.eritenuta, "#,##0.00"), True)
						orec.etotale -= orec.eritenuta
						'serve per visualizzarlo nei riporti
						ev_riporto = orec.etotale
					End If
				Else
					orec.eritenuta = 0
				End If

				' The missing-data reminders are drawn only on screen. Each one increments
				' problemi, which this method never resets.
				If dove = 1 Then
					DrawRow(False, 1, dove, vbCrLf, "", False)
					If Not orec.argomenti("PRI_IMPORTO_DELLE_OPERE").inserito Then DrawRow(True, 0, dove, "NB: Inserite l'importo delle opere.", "", False) : problemi += 1
					If Not orec.argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then DrawRow(True, 0, dove, "NB: Inserite la classe e categoria delle opere.", "", False) : problemi += 1
					If Not orec.argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then DrawRow(True, 0, dove, "NB: Inserite le prestazioni.", "", False) : problemi += 1
					If Not orec.argomenti("PRI_SPESE_L143").inserito And Not orec.argomenti("PRI_SPESE_DOC").inserito Then DrawRow(True, 0, dove, "NB: Inserite le spese.", "", False) : problemi += 1
				End If

				' This method closes the document only for dove = 1.
				orec = Nothing
				If dove = 1 Then CloseDoc(dove)
			End If
		End If


	End Sub


End Module
