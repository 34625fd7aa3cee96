' Reads the child elements of a parcel XML node and copies their attribute values onto the
' currently active parcel of the given work object, then runs the ".mostra parcella attiva" macro.
' The sub walks the element's children in document order, and each child's upper-cased name
' selects a section. Inside a section, each attribute name picks the parcel field it fills. The
' VUOTO and INSERITO attributes set flags on the argomenti entry keyed by that section's SIC_
' name. The target parcel is always file_attuale.parcelle(Lavoro.parcella_attiva), so the caller
' must set that index before calling.
Imports System.Xml
Imports System.Drawing.Color
Imports Microsoft.VisualBasic.Compatibility

Partial Module modXML
    '**********************************************************************************************************
    '               SEZIONE DI LETTURA RELATIVA AL FILE PACCHETTO
    '**********************************************************************************************************

    '-------------------------------------------------------
    'PROCEDURA DI LETTURA DELLE PARCELLE
    '-------------------------------------------------------
	Sub T_Leggi_parcella_494(ByVal xmlnode As XmlNode, ByVal file_attuale As clsLavoro)
        ' FirstChild is Nothing when the node has no children; the loop then does nothing, but the
        ' show macro still runs at the end.
        Dim cur_node As XmlNode = xmlnode.FirstChild
		' One attribute variable is shared by every For Each below; each loop reassigns it, so no
		' value carries over between sections.
		Dim cur_att As XmlAttribute

        ' Each pass handles one child element. If an element name appears twice, the later
        ' sibling's attributes overwrite the values set by the earlier one.
        While Not cur_node Is Nothing
			' UCase makes element matching case-insensitive, so "Oggetto" and "OGGETTO" both land
			' in the first Case. Names not listed here have no Case Else and are skipped silently.
			Select Case UCase(cur_node.Name)
			'-----------------------------------------------------
			Case "OGGETTO"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "OGGETTO"
						' The object text is stored exactly as read, with no trimming or
						' conversion.
						file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = cur_att.Value
					Case "VUOTO"
						' CBool accepts "True"/"False" in any case, or a numeric string such as
						' "0" (False) or "1" (True). Any other text throws an exception, which
						' ends the read before the show macro runs.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_OGGETTO").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_OGGETTO").inserito = CBool(cur_att.Value)
					Case "PROINT"
						' PROINT and COORDINAMENTO are stored on the parcel itself, not on an
						' argomenti entry, even though they share the OGGETTO element.
						file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(cur_att.Value)
					Case "COORDINAMENTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "RIFERIMENTI"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "RIFERIMENTI"
						' The reference text is copied unchanged, as with OGGETTO, while this
						' element's flags go to the SIC_RIFERIMENTI entry.
						file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_RIFERIMENTI").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_RIFERIMENTI").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "IMPONIBILE"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "EURO"
						' IMPONIBILE has no VUOTO or INSERITO case, so only its EURO value is
						' read, and it passes through dd before being stored.
						file_attuale.parcelle(Lavoro.parcella_attiva).eImponibile = dd(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "IMPORTO"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "EURO"
						' EURO goes through dd here, as it does for IMPONIBILE and
						' IMPORTO_PARZIALE.
						file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = dd(cur_att.Value)
					Case "LINK"
						' LINK and FORMULA are kept as raw attribute strings alongside the amount;
						' nothing here evaluates them.
						file_attuale.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = cur_att.Value
					Case "FORMULA"
						file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_IMPORTO_DELLE_OPERE").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_IMPORTO_DELLE_OPERE").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "IMPORTO_PARZIALE"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "EURO"
						' The partial amount and its reason (MOTIVO) come from the same element.
						' Either can be missing, and a missing one leaves that field's earlier
						' value in place.
						file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_parziale = dd(cur_att.Value)
					Case "MOTIVO"
						file_attuale.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_IMPORTO_PARZIALE").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_IMPORTO_PARZIALE").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "CLASSE"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "CLASSE"
						file_attuale.parcelle(Lavoro.parcella_attiva).Classe_categoria = cur_att.Value
					Case "DESCRIZIONE"
						' Only the description goes through doppio_spazio. CLASSE and INDICE are
						' stored exactly as written.
						file_attuale.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = doppio_spazio(cur_att.Value)
					Case "INDICE"
						file_attuale.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_CLASSE_E_CATEGORIA").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_CLASSE_E_CATEGORIA").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "FASI"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "A"
						' Letters map to phases in order: A to Fasi_1 through E to Fasi_5. For
						' example, an attribute C="x" sets Fasi_3 to "x".
						file_attuale.parcelle(Lavoro.parcella_attiva).Fasi_1 = cur_att.Value
					Case "B"
						file_attuale.parcelle(Lavoro.parcella_attiva).Fasi_2 = cur_att.Value
					Case "C"
						file_attuale.parcelle(Lavoro.parcella_attiva).Fasi_3 = cur_att.Value
					Case "D"
						file_attuale.parcelle(Lavoro.parcella_attiva).Fasi_4 = cur_att.Value
					Case "E"
						file_attuale.parcelle(Lavoro.parcella_attiva).Fasi_5 = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_FASI").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_FASI").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "INCREMENTI"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "M1"
						' Magg numbering is split across two elements. M1 to M3 are read only
						' under INCREMENTI, and M4 to M13 only under MAGGIORAZIONI. An M5
						' attribute placed on INCREMENTI is ignored.
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_1 = cur_att.Value
					Case "M2"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_2 = cur_att.Value
					Case "M3"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_3 = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_INCREMENTI").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_INCREMENTI").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "MAGGIORAZIONI"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "M4"
						' Each Mn is assigned from the raw attribute string. Any conversion to the
						' field's type is left to the assignment itself.
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_4 = cur_att.Value
					Case "M5"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_5 = cur_att.Value
					Case "M6"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_6 = cur_att.Value
					Case "M7"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_7 = cur_att.Value
					Case "M8"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_8 = cur_att.Value
					Case "M9"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_9 = cur_att.Value
					Case "M10"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_10 = cur_att.Value
					Case "M11"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_11 = cur_att.Value
					Case "M12"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_12 = cur_att.Value
					Case "M13"
						file_attuale.parcelle(Lavoro.parcella_attiva).Magg_13 = cur_att.Value
					Case "VUOTO"
						' The flags for M4 to M13 go to the SIC_MAGGIORAZIONI entry, separate from
						' SIC_INCREMENTI, so the two groups can be shown or hidden independently.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_MAGGIORAZIONI").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_MAGGIORAZIONI").inserito = CBool(cur_att.Value)
					End Select
				Next			
			'-----------------------------------------------------
			Case "SPESE"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "INSERITO"
						' SPESE reads only INSERITO, and its flag goes to the key
						' SIC_SPESE_DM2001, not a key named after the element.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_SPESE_DM2001").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "SPESE_DOC"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "EURO"
						' Unlike the other EURO attributes, this value is assigned directly,
						' without going through dd.
						file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = cur_att.Value
					Case "VUOTO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_SPESE_DOC").vuoto = CBool(cur_att.Value)
					Case "INSERITO"
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_SPESE_DOC").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "C4"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "INSERITO"
						' The element name C4 maps to the argomenti key SIC_4.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_4").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "INARCASSA"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "INSERITO"
						' INARCASSA, like IVA and RITENUTA below, carries only an INSERITO flag;
						' no amount is read for it in this sub.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_INARCASSA").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "IVA"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
					'---------------------------------------------
					Case "INSERITO"
						' Only INSERITO is read for IVA, so a VUOTO attribute on this element is
						' ignored.
						file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_IVA").inserito = CBool(cur_att.Value)
					End Select
				Next
			'-----------------------------------------------------
			Case "RITENUTA"
				'-------------------------------------------------
				For Each cur_att In cur_node.Attributes
					'---------------------------------------------
					Select Case UCase(cur_att.Name)
						'-----------------------------------------
						Case "INSERITO"
							' Only INSERITO is read for RITENUTA; any other attribute on this
							' element is ignored.
							file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("SIC_RITENUTA").inserito = CBool(cur_att.Value)
						'-----------------------------------------
					End Select
				Next
			'-----------------------------------------------------
			End Select
			' Advancing to the next sibling must happen on every pass, including for unmatched
			' names, or the While loop would never end. The loop stops when NextSibling returns
			' Nothing after the last child.
			cur_node = cur_node.NextSibling
		End While
		'------------------------------------------------------------
		'APRIZIONE DELLE PARCELLE
		'------------------------------------------------------------
		Esegui_macro(".mostra parcella attiva")
		
	End Sub
    
End Module
