' Loads one parcel's stored settings from an XML node into the parcel currently selected in the
' open work object. The routine walks the node's direct children in document order and matches
' each element name to a fixed set of sections. Within a section it walks the attributes and
' copies each recognised one into a property of the active parcel, or into the vuoto/inserito
' flags of that section's entry in its argomenti table. Lavoro.parcella_attiva must already point
' at the target parcel before the call, because every write goes through that shared index. Once
' all children are read, a single macro call runs against the parcel just filled.
Partial Module modXML
    ''' <summary>
    ''' Only the attributes present in the XML are written, and nothing is reset beforehand. A
    ''' property whose attribute is missing keeps whatever value the active parcel already held, so
    ''' loading into a fresh parcel and loading into a used one can give different results.
    ''' </summary>
    Sub T_Leggi_parcella_progetto(ByVal xmlnode As System.Xml.XmlNode, ByVal file_attuale As clsLavoro)

        ' [OGGETTO]
        '          <PROGETTO_DI_LAVORO OGGETTO="da specificare"  VUOTO="false" INSERITO="false"/>
        ' [RIFERIMENTI]
        '          <RIFERIMENTI ESTESO="da specificare" VUOTO="false" INSERITO="false"/>
        ' [IMPONIBILE]
        '          <IMPONIBILE euro="150" />
        ' [IMPORTO]
        '          <IMPORTO euro="150" />
        ' [IMPORTO_PARZIALE]
        '          <IMPORTO_PARZIALE euro="150" MOTIVO="" VUOTO="false" INSERITO="false"/>
        ' [CLASSE]
        '          <CLASSE CLASSE="I/a" DESCRIZIONE="edilizia industria" INDICE="14"  VUOTO="false" INSERITO="false"/>
        ' [PRESTAZIONI]
        '          <PRESTAZIONI A="30" B="30" C="30" D="0" E="0" F="0" G="0" G1="70" G2="30" H="20" I="60" L="80" L1="40" VUOTO="false" INSERITO="false"/>
        ' [INTEGRATIVE]
        '          <INTEGRATIVE M="" N="10" O1="10" O2="10" O3="10" O4="10" O5="0" P="10" Q="10" R1="10" R2="10" R3="10" R4="10" S="80" L2="20" L3="20" L4="50" NUM_DO="0" VUOTO="false" INSERITO="false"/>
        ' [URGENZA]
        '          <URGENZA INSERITO="false"/>
        ' [ART_17]
        '          <ART_17 PERC="10" VUOTO="false" INSERITO="false"/>
        ' [ART_21]
        '          <ART_21 ART21_1="A:cartografia" ART21_1="B:cartografia" ART21_1="A:cartografia" VUOTO="false" INSERITO="false"/>
        ' [STRALCIO]
        '          <STRALCIO INSERITO="false"/>
        ' [SOSPENSIONE_INCARICO]
        '          <SOSPENSIONE_INCARICO INSERITO="false"/>
        ' [SPESE]
        '          <SPESE INSERITO="false"/>
        ' [SPESE_DOC]
        '          <SPESE_DOC euro="150" VUOTO="true" INSERITO="false"/>
        ' [C4]
        '          <C4 INSERITO="false"/>
        ' [INARCASSA]
        '          <INARCASSA INSERITO="false"/>
        ' [IVA]
        '          <IVA INSERITO="false"/>
        ' [RITENUTA]
        '          <RITENUTA INSERITO="false"/>

        Dim x As System.Xml.XmlNode
        ' Reused for every attribute of every section. Each For Each below rebinds it, so no value
        ' carries over from one element to the next.
        Dim a As System.Xml.XmlAttribute

        ' The loop starts at the first child and advances by sibling, so only direct children are
        ' read. Anything nested inside a child element is never visited.
        x = xmlnode.FirstChild
        ' An empty node has FirstChild = Nothing, so the loop body never runs. The routine then
        ' only fires the closing macro and leaves the parcel untouched.
        Do Until x Is Nothing
            ' Element names are upper-cased before matching, so <importo> and <IMPORTO> take the
            ' same branch. Comment and text children report names such as "#comment" and "#text",
            ' match no Case, and are skipped. That also keeps their Nothing Attributes collection
            ' out of the For Each loops.
            Select Case UCase(x.Name)
                Case "OGGETTO"
                    ' Attribute names are upper-cased the same way. Within an element, an
                    ' attribute that matches no Case is ignored, so extra attributes written by
                    ' other code do no harm.
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "OGGETTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = a.Value
                            Case "VUOTO"
                                ' CBool accepts "true"/"false" in any letter case, and numeric
                                ' text such as "0" or "1". Empty or other text makes it throw,
                                ' which stops the load partway. The parcel is then left partly
                                ' filled and the closing macro is skipped.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_OGGETTO").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_OGGETTO").inserito = CBool(a.Value)
                            Case "PROINT"
                                ' PROINT and COORDINAMENTO are read only from this element. When
                                ' they are absent, the parcel's existing flags stay as they were.
                                file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(a.Value)
                            Case "COORDINAMENTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(a.Value)
                        End Select
                    Next a
                Case "RIFERIMENTI"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "RIFERIMENTI"
                                ' The attribute looked up here has the same name as its element,
                                ' RIFERIMENTI. Its text is stored unchanged.
                                file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_RIFERIMENTI").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_RIFERIMENTI").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "IMPONIBILE"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "EURO"
                                ' The euro figure is passed through dd before it is stored, as it
                                ' is for IMPORTO and IMPORTO_PARZIALE. Only the value attribute is
                                ' read for this section: no vuoto or inserito flags exist for it.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImponibile = dd(a.Value)
                        End Select
                    Next a
                ' The IMPORTO section feeds the argomenti entry "PRO_IMPORTO_DELLE_OPERE", not an
                ' entry named after the element.
                Case "IMPORTO"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = dd(a.Value)
                            Case "LINK"
                                ' LINK and FORMULA are stored as raw strings next to the euro
                                ' amount. Because attributes are applied in document order,
                                ' nothing here depends on which of them comes first.
                                file_attuale.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = a.Value
                            Case "FORMULA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_IMPORTO_DELLE_OPERE").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_IMPORTO_DELLE_OPERE").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' Here MOTIVO is kept as text alongside the partial amount. An empty MOTIVO=""
                ' still overwrites any earlier reason with an empty string.
                Case "IMPORTO_PARZIALE"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_parziale = dd(a.Value)
                            Case "MOTIVO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_IMPORTO_PARZIALE").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_IMPORTO_PARZIALE").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' Example: <CLASSE CLASSE="I/a" DESCRIZIONE="edilizia industria" INDICE="14"/>
                ' sets Classe_categoria to "I/a" and Indice_descrizione_classe_categoria to "14".
                ' The flags go to "PRO_CLASSE_E_CATEGORIA".
                Case "CLASSE"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "CLASSE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Classe_categoria = a.Value
                            Case "DESCRIZIONE"
                                ' Only the description passes through doppio_spazio. The class
                                ' code and the index are stored exactly as read.
                                file_attuale.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = doppio_spazio(a.Value)
                            Case "INDICE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_CLASSE_E_CATEGORIA").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_CLASSE_E_CATEGORIA").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' Each single-letter attribute fills the matching Parz_ property of the active
                ' parcel. Example: A="30" sets Parz_A from the text "30". The section's flags live
                ' under "PRO_ALIQUOTE_PARZIALI".
                Case "PRESTAZIONI"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "A"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_A = a.Value
                            Case "B"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_B = a.Value
                            Case "C"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_C = a.Value
                            Case "D"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_D = a.Value
                            Case "E"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_E = a.Value
                            Case "F"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_F = a.Value
                            Case "G"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_G = a.Value
                            Case "G1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_G1 = a.Value
                            Case "G2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_G2 = a.Value
                            Case "H"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_H = a.Value
                            Case "I"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_I = a.Value
                            Case "L"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_L = a.Value
                            Case "L1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Parz_L1 = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ALIQUOTE_PARZIALI").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ALIQUOTE_PARZIALI").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' Integrative rates follow the same pattern as PRESTAZIONI, with each letter code
                ' going to an Inte_ property. An empty value such as M="" is still assigned. The
                ' flags for this section are stored under "PRO_ALIQUOTE_INTEGRATIVE".
                Case "INTEGRATIVE"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "M"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_M = a.Value
                            Case "N"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_N = a.Value
                            Case "O1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_O1 = a.Value
                            Case "O2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_O2 = a.Value
                            Case "O3"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_O3 = a.Value
                            Case "O4"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_O4 = a.Value
                            Case "O5"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_O5 = a.Value
                            Case "P"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_P = a.Value
                            Case "Q"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_Q = a.Value
                            Case "R1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_R1 = a.Value
                            Case "R2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_R2 = a.Value
                            Case "R3"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_R3 = a.Value
                            Case "R4"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_R4 = a.Value
                            Case "S"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_S = a.Value
                            Case "L2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_L2 = a.Value
                            Case "L3"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_L3 = a.Value
                            Case "L4"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Inte_L4 = a.Value
                            Case "NUM_DO"
                                ' NUM_DO is the one attribute in this section that is not a rate:
                                ' it sets num_direttori_operativi.
                                file_attuale.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ALIQUOTE_INTEGRATIVE").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' The URGENZA, STRALCIO, SOSPENSIONE_INCARICO, SPESE, C4, INARCASSA, IVA and
                ' RITENUTA sections read only INSERITO. A VUOTO attribute on any of them is
                ' ignored.
                Case "URGENZA"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_URGENZA").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' The PERC value is stored in Magg_DL_impegnativa. The section's flags are under
                ' "PRO_ART_17".
                Case "ART_17"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "PERC"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Magg_DL_impegnativa = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ART_17").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ART_17").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' The three ART21_ attribute names map one-to-one onto art_21_1, art_21_2 and
                ' art_21_3. If the same target is written more than once, the last write wins.
                Case "ART_21"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "ART21_1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_1 = a.Value
                            Case "ART21_2"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_2 = a.Value
                            Case "ART21_3"
                                file_attuale.parcelle(Lavoro.parcella_attiva).art_21_3 = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ART_21").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_ART_21").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "STRALCIO"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_STRALCIO").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "SOSPENSIONE_INCARICO"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_SOSPENSIONE_INCARICO").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "SPESE"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                ' The element name SPESE maps to the argomenti key
                                ' "PRO_SPESE_DM2001", so search for that key rather than the
                                ' element name when tracing this flag.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_SPESE_DM2001").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "SPESE_DOC"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "EURO"
                                ' Unlike the other euro attributes, this value is assigned as
                                ' read, without going through dd.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = a.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_SPESE_DOC").vuoto = CBool(a.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_SPESE_DOC").inserito = CBool(a.Value)
                        End Select
                    Next a
                ' Element C4 sets the flag on the argomenti key "PRO_4".
                Case "C4"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_4").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "INARCASSA"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_INARCASSA").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "IVA"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_IVA").inserito = CBool(a.Value)
                        End Select
                    Next a
                Case "RITENUTA"
                    For Each a In x.Attributes
                        Select Case UCase(a.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("PRO_RITENUTA").inserito = CBool(a.Value)
                        End Select
                    Next a
            End Select
            ' Moving on by NextSibling means a later element with the same name is processed again
            ' and overwrites what the earlier one set.
            x = x.NextSibling
        Loop
        ' This runs once, after every child has been applied, so the macro sees the active parcel
        ' fully loaded. It is reached only if no conversion above threw.
        Call Esegui_macro(".mostra parcella attiva")
    End Sub

End Module
