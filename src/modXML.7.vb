''' <summary>
''' Serializes one fee record of a work item as a run of XML elements, written line by line through
''' the VB file-number API to file number 1. The caller must already have opened file 1 for output
''' and written any enclosing element, since the routine writes no root or parent tag and does not
''' close the file. Each element takes its values from the record's own fields and, for most
''' sections, from a pair of flags read out of the record's argomenti collection under a PRO_ key.
''' The output order is fixed by the order of the statements.
''' </summary>
Module modXML

    ''' <summary>
    ''' f selects the entry in lavoro.parcelle to write, and it is used exactly as given. Nothing is
    ''' returned; the only effect is the lines appended to file 1.
    ''' </summary>
    Public Sub T_Salva_parcella_progetto_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)

        ' Every dotted name below reads from this one record, so all elements describe the same
        ' fee entry.
        With lavoro.parcelle(f)
            ' Each element has the same layout: the opening tag name on its own line, then one
            ' attribute per indented line, with ">" appended to the last attribute, then an empty
            ' closing tag. All data is carried in attributes and none as element text.
            PrintLine(1, "    <oggetto ")
            ' Only oggetto, riferimenti and formula go through XML_valido. Every other value is
            ' concatenated with & and so appears as its default string conversion, which for
            ' numbers follows the current culture; under an Italian culture, for example, 1.5 is
            ' written as "1,5".
            PrintLine(1, "      oggetto=" & Chr(34) & XML_valido(.Oggetto) & Chr(34))
            ' The same argomenti key is read for vuoto and inserito, so both flags of a section
            ' come from one entry.
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_OGGETTO").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_OGGETTO").inserito & Chr(34))
            PrintLine(1, "      proint=" & Chr(34) & .proint & Chr(34))
            PrintLine(1, "      coordinamento=" & Chr(34) & .coordinamento & Chr(34) & ">")
            PrintLine(1, "    </oggetto>")

            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=" & Chr(34) & XML_valido(.Riferimenti) & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_RIFERIMENTI").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_RIFERIMENTI").inserito & Chr(34) & ">")
            PrintLine(1, "    </riferimenti>")

            PrintLine(1, "    <imponibile ")
            ' imponibile carries only an amount and no argomenti flags, unlike the sections around
            ' it.
            PrintLine(1, "      euro=" & Chr(34) & .eImponibile & Chr(34) & ">")
            PrintLine(1, "    </imponibile>")

            PrintLine(1, "    <importo ")
            PrintLine(1, "      euro=" & Chr(34) & .eImporto_delle_opere & Chr(34))
            PrintLine(1, "      formula=" & Chr(34) & XML_valido(.Formula_delle_opere) & Chr(34))
            ' link holds Percentuale_Importo_Linkato, kept in the same element as the euro amount
            ' and its formula.
            PrintLine(1, "      link=" & Chr(34) & .Percentuale_Importo_Linkato & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_IMPORTO_DELLE_OPERE").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_IMPORTO_DELLE_OPERE").inserito & Chr(34) & ">")
            PrintLine(1, "    </importo>")

            PrintLine(1, "    <importo_parziale ")
            PrintLine(1, "      euro=" & Chr(34) & .eImporto_parziale & Chr(34))
            PrintLine(1, "      motivo=" & Chr(34) & .motivo_importo_parziale & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_IMPORTO_PARZIALE").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_IMPORTO_PARZIALE").inserito & Chr(34) & ">")
            PrintLine(1, "    </importo_parziale>")

            PrintLine(1, "    <classe ")
            PrintLine(1, "      classe=" & Chr(34) & .Classe_categoria & Chr(34))
            PrintLine(1, "      descrizione=" & Chr(34) & .Descrizione_classe_categoria & Chr(34))
            PrintLine(1, "      indice=" & Chr(34) & .Indice_descrizione_classe_categoria & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_CLASSE_E_CATEGORIA").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_CLASSE_E_CATEGORIA").inserito & Chr(34) & ">")
            PrintLine(1, "    </classe>")

            PrintLine(1, "    <prestazioni ")
            ' Attribute names are the lowercase suffixes of the Parz_ fields, so Parz_G1 becomes
            ' g1. Any reader of the file has to use the same mapping.
            PrintLine(1, "      a=" & Chr(34) & .Parz_A & Chr(34))
            PrintLine(1, "      b=" & Chr(34) & .Parz_B & Chr(34))
            PrintLine(1, "      c=" & Chr(34) & .Parz_C & Chr(34))
            PrintLine(1, "      d=" & Chr(34) & .Parz_D & Chr(34))
            PrintLine(1, "      e=" & Chr(34) & .Parz_E & Chr(34))
            PrintLine(1, "      f=" & Chr(34) & .Parz_F & Chr(34))
            PrintLine(1, "      g=" & Chr(34) & .Parz_G & Chr(34))
            PrintLine(1, "      g1=" & Chr(34) & .Parz_G1 & Chr(34))
            PrintLine(1, "      g2=" & Chr(34) & .Parz_G2 & Chr(34))
            PrintLine(1, "      h=" & Chr(34) & .Parz_H & Chr(34))
            PrintLine(1, "      i=" & Chr(34) & .Parz_I & Chr(34))
            PrintLine(1, "      l=" & Chr(34) & .Parz_L & Chr(34))
            PrintLine(1, "      l1=" & Chr(34) & .Parz_L1 & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_ALIQUOTE_PARZIALI").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_ALIQUOTE_PARZIALI").inserito & Chr(34) & ">")
            PrintLine(1, "    </prestazioni>")

            PrintLine(1, "    <integrative ")

            ' The same naming rule applies with the Inte_ prefix. The attributes are not in
            ' alphabetical order (l2 to l4 come after s), so they should be matched by name, not
            ' by position.
            PrintLine(1, "      m=" & Chr(34) & .Inte_M & Chr(34))
            PrintLine(1, "      n=" & Chr(34) & .Inte_N & Chr(34))
            PrintLine(1, "      o1=" & Chr(34) & .Inte_O1 & Chr(34))
            PrintLine(1, "      o2=" & Chr(34) & .Inte_O2 & Chr(34))
            PrintLine(1, "      o3=" & Chr(34) & .Inte_O3 & Chr(34))
            PrintLine(1, "      o4=" & Chr(34) & .Inte_O4 & Chr(34))
            PrintLine(1, "      o5=" & Chr(34) & .Inte_O5 & Chr(34))
            PrintLine(1, "      p=" & Chr(34) & .Inte_P & Chr(34))
            PrintLine(1, "      q=" & Chr(34) & .Inte_Q & Chr(34))
            PrintLine(1, "      r1=" & Chr(34) & .Inte_R1 & Chr(34))
            PrintLine(1, "      r2=" & Chr(34) & .Inte_R2 & Chr(34))
            PrintLine(1, "      r3=" & Chr(34) & .Inte_R3 & Chr(34))
            PrintLine(1, "      r4=" & Chr(34) & .Inte_R4 & Chr(34))
            PrintLine(1, "      s=" & Chr(34) & .Inte_S & Chr(34))
            PrintLine(1, "      l2=" & Chr(34) & .Inte_L2 & Chr(34))
            PrintLine(1, "      l3=" & Chr(34) & .Inte_L3 & Chr(34))
            PrintLine(1, "      l4=" & Chr(34) & .Inte_L4 & Chr(34))
            ' num_do is the only value in this element that does not come from an Inte_ field.
            PrintLine(1, "      num_do=" & Chr(34) & .num_direttori_operativi & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_ALIQUOTE_INTEGRATIVE").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito & Chr(34) & ">")
            PrintLine(1, "    </integrative>")

            PrintLine(1, "    <art_17 ")

            ' The art_17 percentage is taken from Magg_DL_impegnativa, whose name differs from the
            ' tag.
            PrintLine(1, "      perc=" & Chr(34) & .Magg_DL_impegnativa & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_ART_17").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_ART_17").inserito & Chr(34) & ">")
            PrintLine(1, "    </art_17>")

            PrintLine(1, "    <art_21 ")

            PrintLine(1, "      art21_1=" & Chr(34) & .art_21_1 & Chr(34))
            PrintLine(1, "      art21_2=" & Chr(34) & .art_21_2 & Chr(34))
            PrintLine(1, "      art21_3=" & Chr(34) & .art_21_3 & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_ART_21").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_ART_21").inserito & Chr(34) & ">")
            PrintLine(1, "    </art_21>")

            ' The sections stralcio, sospensione_incarico and urgenza write only the inserito
            ' flag, with no vuoto and no value.
            PrintLine(1, "    <stralcio ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_STRALCIO").inserito & Chr(34) & ">")
            PrintLine(1, "    </stralcio>")

            PrintLine(1, "    <sospensione_incarico ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_SOSPENSIONE_INCARICO").inserito & Chr(34) & ">")
            PrintLine(1, "    </sospensione_incarico>")

            PrintLine(1, "    <urgenza ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_URGENZA").inserito & Chr(34) & ">")
            PrintLine(1, "    </urgenza>")

            PrintLine(1, "    <spese ")

            ' spese likewise writes only inserito, and reads it from the PRO_SPESE_DM2001 entry.
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_SPESE_DM2001").inserito & Chr(34) & ">")
            PrintLine(1, "    </spese>")

            PrintLine(1, "    <spese_doc ")

            ' spese_doc is the only element after art_21 that carries an amount as well as both
            ' flags.
            PrintLine(1, "      euro=" & Chr(34) & .eSpese_documentate & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("PRO_SPESE_DOC").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_SPESE_DOC").inserito & Chr(34) & ">")
            PrintLine(1, "    </spese_doc>")

            PrintLine(1, "    <c4 ")

            ' The c4 tag reads the argomenti entry PRO_4.
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_4").inserito & Chr(34) & ">")
            PrintLine(1, "    </c4>")

            PrintLine(1, "    <inarcassa ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_INARCASSA").inserito & Chr(34) & ">")
            PrintLine(1, "    </inarcassa>")

            PrintLine(1, "    <iva ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_IVA").inserito & Chr(34) & ">")
            PrintLine(1, "    </iva>")

            ' ritenuta is the last element. Control then returns to the caller with file 1 still
            ' open, ready for any closing tags the caller writes.
            PrintLine(1, "    <ritenuta ")

            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("PRO_RITENUTA").inserito & Chr(34) & ">")
            PrintLine(1, "    </ritenuta>")
        End With
    End Sub

End Module
