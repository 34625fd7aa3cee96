' Writes the measurement data of one parcella of a clsLavoro as XML to file number 1, which must
' already be open for output because PrintLine writes only to an open file. Each element holds one
' or more values from the parcella plus the vuoto and/or inserito flags that the argomenti
' collection keeps under a MIS_ key. The elements go out in a fixed order. Whether the spese
' element appears depends on the module-level sotto_versione.
Partial Module modXML

    ''' <summary>
    ''' f indexes lavoro.parcelle. Only child elements indented by four spaces are written here, so
    ''' nothing wraps them in an enclosing element.
    ''' </summary>
    Public Sub T_Salva_parcella_misura_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)
        With lavoro.parcelle(f)

            PrintLine(1, "    <oggetto ")
            ' Free-text fields go through XML_valido before they are quoted. The other values are
            ' joined with & and written as their string form.
            PrintLine(1, "      oggetto=""" + XML_valido(.Oggetto) + """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_OGGETTO").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_OGGETTO").inserito & """")
            PrintLine(1, "      proint=""" & .proint & """")
            ' The closing ">" sits at the end of the last attribute line, so each opening tag
            ' spans several lines and must stay last in its group.
            PrintLine(1, "      coordinamento=""" & .coordinamento & """>")
            PrintLine(1, "    </oggetto>")

            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=""" + XML_valido(.Riferimenti) + """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_RIFERIMENTI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_RIFERIMENTI").inserito & """>")
            PrintLine(1, "    </riferimenti>")

            PrintLine(1, "    <importo ")
            ' link comes from Percentuale_Importo_Linkato and sits next to the amount and its
            ' formula.
            PrintLine(1, "      euro=""" & .eImporto_delle_opere & """")
            PrintLine(1, "      formula=""" + XML_valido(.Formula_delle_opere) + """")
            PrintLine(1, "      link=""" & .Percentuale_Importo_Linkato & """")

            PrintLine(1, "      vuoto=""" & .argomenti("MIS_IMPORTO_DELLE_OPERE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_IMPORTO_DELLE_OPERE").inserito & """>")
            PrintLine(1, "    </importo>")

            PrintLine(1, "    <importo_parziale ")
            PrintLine(1, "      euro=""" & .eImporto_parziale & """")
            PrintLine(1, "      motivo=""" & .motivo_importo_parziale & """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_IMPORTO_PARZIALE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_IMPORTO_PARZIALE").inserito & """>")
            PrintLine(1, "    </importo_parziale>")

            PrintLine(1, "    <tipo ")
            PrintLine(1, "      tipo=""" & .Tipo_di_intervento & """")
            PrintLine(1, "      classe_1=""" & .Classe_diversa_da_1a & """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_TIPO_OPERE").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_TIPO_OPERE").inserito & """>")
            PrintLine(1, "    </tipo>")

            ' The spese element is written only when sotto_versione is 2 or 3. For example, a
            ' value of 1 leaves it out, and the next element is spese_privati.
            Select Case sotto_versione
                Case 2, 3
                    PrintLine(1, "    <spese ")
                    ' Unlike most elements, spese has no vuoto attribute, only inserito.
                    PrintLine(1, "      inserito=""" & .argomenti("MIS_SPESE_DM2001").inserito & """>")
                    PrintLine(1, "    </spese>")
            End Select

            PrintLine(1, "    <spese_privati ")
            PrintLine(1, "      perc=""" & .percentuale_spese_L143 & """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_SPESE_L143").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_SPESE_L143").inserito & """>")
            PrintLine(1, "    </spese_privati>")


            PrintLine(1, "    <spese_doc ")
            PrintLine(1, "      euro=""" & .espese_documentate & """")
            PrintLine(1, "      vuoto=""" & .argomenti("MIS_SPESE_DOC").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_SPESE_DOC").inserito & """>")
            PrintLine(1, "    </spese_doc>")

            ' c4, inarcassa, iva and ritenuta carry only the inserito flag, with no value and no
            ' vuoto attribute.
            PrintLine(1, "    <c4 ")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_4").inserito & """>")
            PrintLine(1, "    </c4>")

            PrintLine(1, "    <inarcassa ")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_INARCASSA").inserito & """>")
            PrintLine(1, "    </inarcassa>")

            PrintLine(1, "    <iva ")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_IVA").inserito & """>")
            PrintLine(1, "    </iva>")

            PrintLine(1, "    <ritenuta ")
            PrintLine(1, "      inserito=""" & .argomenti("MIS_RITENUTA").inserito & """>")
            PrintLine(1, "    </ritenuta>")


        End With
    End Sub
End Module
