' Reads the child elements of an XML node and copies their attributes into the parcel that
' Lavoro.parcella_attiva selects inside the given clsLavoro object. Each recognized element name
' selects a group of parcel fields. For most groups it also sets the vuoto and inserito flags of
' one argomenti entry, keyed by a PRI_ string. Element and attribute names are compared in upper
' case, so letter case in the file doesn't matter, and names the code doesn't list are skipped.
' After every child is applied, the routine runs the '.mostra parcella attiva' macro once through
' Esegui_macro.
Option Strict Off
Option Explicit On

Partial Module modXML
	
	''' <summary>
	''' xmlnode is the parent whose direct children are read. Every write goes to
	''' file_attuale.parcelle(Lavoro.parcella_attiva), so the caller must set that index to an
	''' existing parcel before calling. The code also assumes each PRI_ key it uses can be found in
	''' that parcel's argomenti.
	''' </summary>
	Sub T_Leggi_parcella_privati(ByVal xmlnode As System.Xml.XmlNode, ByVal file_attuale As clsLavoro)
        Dim subnode As Xml.XmlNode
		Dim xmlatt As Xml.XmlAttribute
		' Starting at FirstChild and stepping with NextSibling visits only direct children;
		' grandchildren are never read. With no children the loop body never runs, but the macro
		' at the end still runs.
		subnode = xmlnode.FirstChild
		Do Until subnode Is Nothing
			' Text or comment nodes have names such as "#text" that match no Case, so they fall
			' through without touching their Attributes. If an element appears twice, the later
			' one overwrites the fields set by the earlier one.
			Select Case UCase(subnode.Name)
				Case "OGGETTO" ' modifica del 09/04/2010
					' Each attribute sets its own field independently, so attribute order inside
					' an element has no effect, and an absent attribute leaves its field as it was
					' before the call.
					For Each xmlatt In subnode.Attributes
						Select Case UCase(xmlatt.Name)
							Case "OGGETTO"
								' Values are assigned as raw strings here and in most branches.
								' With Option Strict Off, any conversion to the field's type
								' happens implicitly at run time.
								file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = xmlatt.Value
							Case "VUOTO"
								' CBool accepts "True"/"False" in any case, and numeric text where
								' zero gives False. Other text raises InvalidCastException, which
								' stops the loop, so the macro is not run.
								file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_OGGETTO").vuoto = CBool(xmlatt.Value)
							Case "INSERITO"
								file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_OGGETTO").inserito = CBool(xmlatt.Value)
							Case "PROINT"
								file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(xmlatt.Value)
							Case "COORDINAMENTO"
								file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(xmlatt.Value)
						End Select
					Next
                ' Same pattern as OGGETTO: the text goes to the riferimenti field and the flags go
                ' to the PRI_RIFERIMENTI entry.
                Case "RIFERIMENTI" 'modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "RIFERIMENTI"
                                file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_RIFERIMENTI").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_RIFERIMENTI").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "IMPONIBILE" 'added 9 / 05 / 2019
                    '    <IMPONIBILE Euro = "-12" />
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "EURO"
                                ' The Euro amount passes through dd before it is stored, unlike
                                ' the raw assignments in other branches.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImponibile = dd(xmlatt.Value)
                        End Select
                    Next
                ' Worked case from the sample: Euro="-12" stores dd("-12") in
                ' eImporto_delle_opere, LINK="0" stores "0" in Percentuale_Importo_Linkato,
                ' FORMULA="" stores an empty formula, and VUOTO/INSERITO="False" clear both
                ' PRI_IMPORTO_DELLE_OPERE flags.
                Case "IMPORTO" 'added 9 / 05 / 2019
                    '    <IMPORTO Euro = "-12" FORMULA="" LINK="0" VUOTO="False" INSERITO="False" />
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = dd(xmlatt.Value)
                            Case "LINK"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = xmlatt.Value
                            Case "FORMULA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_IMPORTO_DELLE_OPERE").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_IMPORTO_DELLE_OPERE").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' The MOTIVO text is stored verbatim alongside the amount, which is converted by
                ' dd like the other Euro attributes.
                Case "IMPORTO_PARZIALE"
                    '        the following lines added 9 / 05 / 2019
                    '        <IMPORTO_PARZIALE    Euro = "0" MOTIVO="" VUOTO="False" INSERITO="False" />
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_parziale = dd(xmlatt.Value)
                            Case "MOTIVO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_IMPORTO_PARZIALE").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_IMPORTO_PARZIALE").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "CLASSE" ' modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "CLASSE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Classe_categoria = xmlatt.Value
                            Case "DESCRIZIONE"
                                ' Only DESCRIZIONE is passed through doppio_spazio; CLASSE and
                                ' INDICE are stored exactly as read.
                                file_attuale.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = doppio_spazio(xmlatt.Value)
                            Case "INDICE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_CLASSE_E_CATEGORIA").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_CLASSE_E_CATEGORIA").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' Each single-letter or short attribute name (A to L, CE, G1, G2) maps one-to-one
                ' onto the Parz_ field with the same suffix. The group's flags are stored under
                ' PRI_ALIQUOTE_PARZIALI, not under a key named after the element.
                Case "PRESTAZIONI" ' modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "A"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_A = xmlatt.Value
                            Case "B"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_B = xmlatt.Value
                            Case "C"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_C = xmlatt.Value
                            Case "CE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_CE = xmlatt.Value
                            Case "D"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_D = xmlatt.Value
                            Case "E"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_E = xmlatt.Value
                            Case "F"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_F = xmlatt.Value
                            Case "G1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_G1 = xmlatt.Value
                            Case "G2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_G2 = xmlatt.Value
                            Case "H"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_H = xmlatt.Value
                            Case "I"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_I = xmlatt.Value
                            Case "L"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_L = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ALIQUOTE_PARZIALI").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ALIQUOTE_PARZIALI").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' INCARICO_PARZIALE and URGENZA carry only the inserito flag. Any VUOTO attribute
                ' on these elements is ignored.
                Case "INCARICO_PARZIALE"
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_INCARICO_PARZIALE").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "URGENZA"
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_URGENZA").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' PERC on ART_17 feeds Magg_DL_impegnativa. PERC on SPESE further down is read
                ' with CDbl instead, so the same attribute name is handled differently per
                ' element.
                Case "ART_17" ' modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "PERC"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Magg_DL_impegnativa = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ART_17").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ART_17").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' ART21_1 to ART21_3 fill art_21_1 to art_21_3 in order, and the group's flags are
                ' kept under PRI_ART_21.
                Case "ART_21" ' modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "ART21_1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_1 = xmlatt.Value
                            Case "ART21_2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_2 = xmlatt.Value
                            Case "ART21_3"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_3 = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ART_21").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_ART_21").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                ' STRALCIO and SOSPENSIONE_INCARICO, like the later C4, INARCASSA, IVA and
                ' RITENUTA elements, set only the inserito flag of their PRI_ entry.
                Case "STRALCIO"
                    'added 03 / 12 / 2019
                    '<STRALCIO Inserito="False" />
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_STRALCIO").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "SOSPENSIONE_INCARICO"
                    'added 27 / 10 / 2020
                    '<SOSPENSIONE_INCARICO Inserito="False" />
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_SOSPENSIONE_INCARICO").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "SPESE" 'modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "PERC"
                                ' CDbl parses using the current culture's decimal separator, so
                                ' "1.5" and "1,5" may give different results depending on where
                                ' the program runs. Text that isn't numeric raises an exception
                                ' and stops the load.
                                file_attuale.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = CDbl(xmlatt.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_SPESE_L143").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_SPESE_L143").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "SPESE_DOC" 'modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "EURO"
                                ' The Euro text is assigned directly rather than through dd as in
                                ' IMPORTO, so the field receives only the implicit conversion
                                ' Option Strict Off allows.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = xmlatt.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_SPESE_DOC").vuoto = CBool(xmlatt.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_SPESE_DOC").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "C4" ' modifica del  09/04/2010
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                ' The element is named C4 but its flag is stored under the key
                                ' PRI_4. The key and the element name don't follow the PRI_ plus
                                ' element name pattern used elsewhere.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_4").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "INARCASSA"
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_INARCASSA").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "IVA"
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_IVA").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
                Case "RITENUTA"
                    For Each xmlatt In subnode.Attributes
                        Select Case UCase(xmlatt.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRI_RITENUTA").inserito = CBool(xmlatt.Value)
                        End Select
                    Next
            End Select
			
			' Advancing must stay outside the Select so unrecognized nodes are stepped over too;
			' otherwise the loop would never end on them.
			subnode = subnode.NextSibling
		Loop 
		' Runs once, after the loop, so the macro sees the parcel with every child already
		' applied.
		Esegui_macro(".mostra parcella attiva")
    End Sub
End Module
