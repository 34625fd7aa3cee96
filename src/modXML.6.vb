' Writes one fee entry of a job, chosen by index f, as a sequence of XML elements to file number
' 1, which the caller must already have open for output. Each section becomes an element whose
' attributes are written one per line. The element's start tag is closed by the ">" on its last
' attribute line, and an explicit closing tag follows. Values come partly from the entry's own
' fields and partly from its argomenti table, looked up by a fixed "PRI_" key per section. The
' sections are written in a fixed order, so any code reading the file back sees the same sequence
' every time.
Partial Module modXML


    Public Sub T_Salva_parcella_privati_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)

        ' Every member reference below resolves against lavoro.parcelle(f), so f must select an
        ' existing entry.
        With lavoro.parcelle(f)
            PrintLine(1, "    <oggetto ")
            ' The object text goes through XML_valido before it is placed between the quotes. The
            ' flags and numbers on the following lines are concatenated unchanged.
            PrintLine(1, "      oggetto=""" & XML_valido(.Oggetto) & """")
            ' The vuoto and inserito flags are read from the argomenti entry keyed by the section
            ' code, so each "PRI_" key used in this routine is expected to be present.
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_OGGETTO").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_OGGETTO").inserito & """")
            PrintLine(1, "      proint=""" & .proint & """")
            ' The closing quote plus ">" ends the start tag. If a new attribute is added after
            ' coordinamento, it must take over the ">", or the tag would be closed too early.
            PrintLine(1, "      coordinamento=""" & .coordinamento & """>")
            PrintLine(1, "    </oggetto>")

            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=""" & XML_valido(.Riferimenti) & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_RIFERIMENTI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_RIFERIMENTI").inserito & """>")
            PrintLine(1, "    </riferimenti>")


            PrintLine(1, "    <imponibile ")
            ' The taxable amount is written with no vuoto or inserito flags, since it has no
            ' argomenti entry here.
            PrintLine(1, "      euro=""" & .eImponibile & """>")
            PrintLine(1, "    </imponibile>")

            PrintLine(1, "    <importo ")
            PrintLine(1, "      euro=""" & .eImporto_delle_opere & """")
            ' Like the object and references, the works formula is passed through XML_valido.
            PrintLine(1, "      formula=""" & XML_valido(.Formula_delle_opere) & """")
            ' The percentage link value is written beside the amount and formula it belongs to.
            PrintLine(1, "      link=""" & .Percentuale_Importo_Linkato & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_IMPORTO_DELLE_OPERE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_IMPORTO_DELLE_OPERE").inserito & """>")
            PrintLine(1, "    </importo>")


            '7 - importo_parziale
            PrintLine(1, "    <importo_parziale ")
            ' The partial amount is written together with its reason text, which is concatenated
            ' as it stands.
            PrintLine(1, "      euro=""" & .eImporto_parziale & """")
            PrintLine(1, "      motivo=""" & .motivo_importo_parziale & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_IMPORTO_PARZIALE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_IMPORTO_PARZIALE").inserito & """>")
            PrintLine(1, "    </importo_parziale>")

            PrintLine(1, "    <classe ")
            ' Class, description and description index are written side by side as three
            ' attributes of a single element.
            PrintLine(1, "      classe=""" & .Classe_categoria & """")
            PrintLine(1, "      descrizione=""" & .Descrizione_classe_categoria & """")
            PrintLine(1, "      indice=""" & .Indice_descrizione_classe_categoria & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_CLASSE_E_CATEGORIA").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_CLASSE_E_CATEGORIA").inserito & """>")
            PrintLine(1, "    </classe>")


            '8 - prestazioni
            PrintLine(1, "    <prestazioni ")
            ' There is one attribute per Parz_ field, from a through l, in a fixed order, and a
            ' single pair of flags from PRI_ALIQUOTE_PARZIALI covers all of them.
            PrintLine(1, "      a=""" & .Parz_A & """")
            PrintLine(1, "      b=""" & .Parz_B & """")
            PrintLine(1, "      c=""" & .Parz_C & """")
            PrintLine(1, "      ce=""" & .Parz_CE & """")
            PrintLine(1, "      d=""" & .Parz_D & """")
            PrintLine(1, "      e=""" & .Parz_E & """")
            PrintLine(1, "      f=""" & .Parz_F & """")
            PrintLine(1, "      g1=""" & .Parz_G1 & """")
            PrintLine(1, "      g2=""" & .Parz_G2 & """")
            PrintLine(1, "      h=""" & .Parz_H & """")
            PrintLine(1, "      i=""" & .Parz_I & """")
            PrintLine(1, "      l=""" & .Parz_L & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_ALIQUOTE_PARZIALI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_ALIQUOTE_PARZIALI").inserito & """>")
            PrintLine(1, "    </prestazioni>")

            '9 - incarico parziale
            PrintLine(1, "    <incarico_parziale ")
            ' This section records only whether it was inserted; it has no value and no vuoto
            ' flag.
            PrintLine(1, "      inserito=""" & .argomenti("PRI_INCARICO_PARZIALE").inserito & """>")
            PrintLine(1, "    </incarico_parziale>")

            '[P 12]
            '10 -	Art. 17
            'si deve inserire percentuale se esiste un incarico (vuoto="true"       inserito="false") il testo
            PrintLine(1, "    <art_17 ")
            ' The art_17 percentage is taken from Magg_DL_impegnativa.
            PrintLine(1, "      perc=""" & .Magg_DL_impegnativa & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_ART_17").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_ART_17").inserito & """>")
            PrintLine(1, "    </art_17>")

            '11 - art. 21
            PrintLine(1, "    <art_21 ")
            ' The three art. 21 fields are written in order 1, 2, 3 under a single flag pair.
            PrintLine(1, "      art21_1=""" & .art_21_1 & """")
            PrintLine(1, "      art21_2=""" & .art_21_2 & """")
            PrintLine(1, "      art21_3=""" & .art_21_3 & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_ART_21").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_ART_21").inserito & """>")
            PrintLine(1, "    </art_21>")


            '12 - stralcio
            PrintLine(1, "    <stralcio ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_STRALCIO").inserito & """>")
            PrintLine(1, "    </stralcio>")

            '13 - sospensione incarico
            PrintLine(1, "    <sospensione_incarico ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_SOSPENSIONE_INCARICO").inserito & """>")
            PrintLine(1, "    </sospensione_incarico>")


            '14 - urgenza
            PrintLine(1, "    <urgenza ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_URGENZA").inserito & """>")
            PrintLine(1, "    </urgenza>")


            PrintLine(1, "    <spese ")
            ' The expense percentage has an inserito flag but no vuoto flag, unlike the documented
            ' expenses that follow.
            PrintLine(1, "      perc=""" & .percentuale_spese_L143 & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_SPESE_L143").inserito & """>")
            PrintLine(1, "    </spese>")

            PrintLine(1, "    <spese_doc ")
            ' Documented expenses are written as a euro amount together with both flags.
            PrintLine(1, "      euro=""" & .eSpese_documentate & """")
            PrintLine(1, "      vuoto=""" & .argomenti("PRI_SPESE_DOC").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_SPESE_DOC").inserito & """>")
            PrintLine(1, "    </spese_doc>")


            PrintLine(1, "    <c4 ")
            ' From here to the end, c4, inarcassa, iva and ritenuta each carry only their inserito
            ' flag.
            PrintLine(1, "      inserito=""" & .argomenti("PRI_4").inserito & """>")
            PrintLine(1, "    </c4>")

            PrintLine(1, "    <inarcassa ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_INARCASSA").inserito & """>")
            PrintLine(1, "    </inarcassa>")

            PrintLine(1, "    <iva ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_IVA").inserito & """>")
            PrintLine(1, "    </iva>")

            ' Ritenuta is the last element written for this entry.
            PrintLine(1, "    <ritenuta ")
            PrintLine(1, "      inserito=""" & .argomenti("PRI_RITENUTA").inserito & """>")
            PrintLine(1, "    </ritenuta>")

        End With
    End Sub


End Module
