' Writes one parcel, entry f of lavoro.parcelle, as a run of XML elements sent line by line to
' file number 1. Each section becomes one element whose data sits entirely in attributes. Most
' sections also record the vuoto and inserito flags that the parcel's argomenti collection holds
' under a SIC_ key. The caller must have file 1 open for output and writes any enclosing element,
' since these lines are only the indented children.
Partial Module modXML
    Public Sub T_Salva_parcella_494_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)
        ' Every member read below belongs to this one parcel, so f must be a valid index into
        ' parcelle.
        With lavoro.parcelle(f)
            PrintLine(1, "    <oggetto ")
            ' Only the object text, the references and the works formula pass through XML_valido.
            ' Every other value is concatenated into its attribute as it stands.
            PrintLine(1, "      oggetto=""" & XML_valido(.Oggetto) & """")
            ' The vuoto and inserito pair for each section comes from argomenti under that
            ' section's own code, here SIC_OGGETTO.
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_OGGETTO").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_OGGETTO").inserito & """")
            PrintLine(1, "      proint=""" & .proint & """")
            ' The last attribute of each element carries the closing > of the start tag, and the
            ' matching end tag follows at once, so every element has empty content.
            PrintLine(1, "      coordinamento=""" & .coordinamento & """>")
            PrintLine(1, "    </oggetto>")

            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=""" & XML_valido(.Riferimenti) & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_RIFERIMENTI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_RIFERIMENTI").inserito & """>")
            PrintLine(1, "    </riferimenti>")

            ' The taxable amount is the only numeric section written with no vuoto or inserito
            ' flags.
            PrintLine(1, "    <imponibile ")
            PrintLine(1, "      euro=""" & .eImponibile & """>")
            PrintLine(1, "    </imponibile>")

            PrintLine(1, "    <importo ")
            PrintLine(1, "      euro=""" & .eImporto_delle_opere & """")
            PrintLine(1, "      formula=""" & XML_valido(.Formula_delle_opere) & """")
            ' Percentuale_Importo_Linkato is written raw as the link attribute next to the escaped
            ' formula.
            PrintLine(1, "      link=""" & .Percentuale_Importo_Linkato & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_IMPORTO_DELLE_OPERE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_IMPORTO_DELLE_OPERE").inserito & """>")
            PrintLine(1, "    </importo>")

            PrintLine(1, "    <importo_parziale ")
            PrintLine(1, "      euro=""" & .eImporto_parziale & """")
            ' The reason for the partial amount goes into motivo without passing through
            ' XML_valido.
            PrintLine(1, "      motivo=""" & .motivo_importo_parziale & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_IMPORTO_PARZIALE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_IMPORTO_PARZIALE").inserito & """>")
            PrintLine(1, "    </importo_parziale>")

            PrintLine(1, "    <classe ")
            PrintLine(1, "      classe=""" & .Classe_categoria & """")
            ' The class description and its index are written as two separate attributes beside
            ' the class code.
            PrintLine(1, "      descrizione=""" & .Descrizione_classe_categoria & """")
            PrintLine(1, "      indice=""" & .Indice_descrizione_classe_categoria & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_CLASSE_E_CATEGORIA").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_CLASSE_E_CATEGORIA").inserito & """>")
            PrintLine(1, "    </classe>")

            PrintLine(1, "    <fasi ")
            ' The five phase values Fasi_1 to Fasi_5 map in order to attributes a to e.
            PrintLine(1, "      a=""" & .Fasi_1 & """")
            PrintLine(1, "      b=""" & .Fasi_2 & """")
            PrintLine(1, "      c=""" & .Fasi_3 & """")
            PrintLine(1, "      d=""" & .Fasi_4 & """")
            PrintLine(1, "      e=""" & .Fasi_5 & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_FASI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_FASI").inserito & """>")
            PrintLine(1, "    </fasi>")

            PrintLine(1, "    <incrementi ")
            ' Magg_1 to Magg_3 go here under incrementi. Magg_4 to Magg_13 follow in the separate
            ' maggiorazioni element, so both elements are needed to rebuild all thirteen values.
            PrintLine(1, "      m1=""" & .Magg_1 & """")
            PrintLine(1, "      m2=""" & .Magg_2 & """")
            PrintLine(1, "      m3=""" & .Magg_3 & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_INCREMENTI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_INCREMENTI").inserito & """>")
            PrintLine(1, "    </incrementi>")

            PrintLine(1, "    <maggiorazioni ")
            PrintLine(1, "      m4=""" & .Magg_4 & """")
            PrintLine(1, "      m5=""" & .Magg_5 & """")
            PrintLine(1, "      m6=""" & .Magg_6 & """")
            PrintLine(1, "      m7=""" & .Magg_7 & """")
            PrintLine(1, "      m8=""" & .Magg_8 & """")
            PrintLine(1, "      m9=""" & .Magg_9 & """")
            PrintLine(1, "      m10=""" & .Magg_10 & """")
            PrintLine(1, "      m11=""" & .Magg_11 & """")
            PrintLine(1, "      m12=""" & .Magg_12 & """")
            PrintLine(1, "      m13=""" & .Magg_13 & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_MAGGIORAZIONI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_MAGGIORAZIONI").inserito & """>")
            PrintLine(1, "    </maggiorazioni>")

            PrintLine(1, "    <spese ")
            ' Spese, c4, inarcassa, iva and ritenuta store only the inserito flag for their
            ' argomenti key, with no amount and no vuoto flag.
            PrintLine(1, "      inserito=""" & .argomenti("SIC_SPESE_DM2001").inserito & """>")
            PrintLine(1, "    </spese>")

            PrintLine(1, "    <spese_doc ")
            ' The documented expenses amount is the only monetary value in this later block of
            ' sections.
            PrintLine(1, "      euro=""" & .eSpese_documentate & """")
            PrintLine(1, "      vuoto=""" & .argomenti("SIC_SPESE_DOC").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_SPESE_DOC").inserito & """>")
            PrintLine(1, "    </spese_doc>")

            PrintLine(1, "    <c4 ")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_4").inserito & """>")
            PrintLine(1, "    </c4>")

            PrintLine(1, "    <inarcassa ")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_INARCASSA").inserito & """>")
            PrintLine(1, "    </inarcassa>")

            PrintLine(1, "    <iva ")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_IVA").inserito & """>")
            PrintLine(1, "    </iva>")

            ' Ritenuta closes the fixed sequence of sections written for the parcel.
            PrintLine(1, "    <ritenuta ")
            PrintLine(1, "      inserito=""" & .argomenti("SIC_RITENUTA").inserito & """>")
            PrintLine(1, "    </ritenuta>")
        End With
    End Sub
End Module
