' Writes one judicial fee record, the entry f of lavoro.parcelle, as a run of XML elements to file
' number 1 through PrintLine. Every value goes into an attribute: each element opens without its
' closing bracket, puts one attribute on each line, appends ">" to the last attribute, and then
' writes an empty closing tag. Most elements pair a field of the record with the vuoto and
' inserito flags of one argomenti entry keyed by a "GIU_" name. The caller must have file number 1
' open for output first, and this sub writes no enclosing element, so its lines land wherever that
' file currently stands.
Imports System.Math

Partial Module modXML

    ''' <summary>
    ''' f indexes lavoro.parcelle directly, and every argomenti key named below is looked up without
    ''' a guard, so the record must already hold all of them.
    ''' </summary>
    Public Sub T_Salva_parcella_giudiziali_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)
        ' Every member reached through the leading dot below comes from this one record, so one
        ' call writes one record and nothing else.
        With lavoro.parcelle(f)
            ' Chr(34) is the double quote that wraps each attribute value, and XML_valido is
            ' applied only where the code calls it around a text value.
            PrintLine(1, "    <oggetto ")
            PrintLine(1, "      oggetto=" & Chr(34) & XML_valido(.Oggetto) & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_OGGETTO").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_OGGETTO").inserito & Chr(34))
            ' proint and coordinamento come straight from the record, not from an argomenti entry,
            ' and the second of them carries the ">" that closes the start tag.
            PrintLine(1, "      proint=" & Chr(34) & .proint & Chr(34))
            PrintLine(1, "      coordinamento=" & Chr(34) & .coordinamento & Chr(34) & ">")
            PrintLine(1, "    </oggetto>")
            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=" & Chr(34) & XML_valido(.Riferimenti) & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_RIFERIMENTI").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_RIFERIMENTI").inserito & Chr(34) & ">")
            PrintLine(1, "    </riferimenti>")
            ' imponibile holds only the amount and has no vuoto or inserito flags.
            PrintLine(1, "    <imponibile ")
            PrintLine(1, "      euro=" & Chr(34) & .eImponibile & Chr(34) & ">")
            PrintLine(1, "    </imponibile>")
            PrintLine(1, "    <importo ")
            ' The amount, its formula and the linked percentage share the importo element with the
            ' flags of the GIU_IMPORTO_DELLE_OPERE entry.
            PrintLine(1, "      euro=" & Chr(34) & .eImporto_delle_opere & Chr(34))
            PrintLine(1, "      formula=" & Chr(34) & XML_valido(.Formula_delle_opere) & Chr(34))
            PrintLine(1, "      link=" & Chr(34) & .Percentuale_Importo_Linkato & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_IMPORTO_DELLE_OPERE").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_IMPORTO_DELLE_OPERE").inserito & Chr(34) & ">")
            PrintLine(1, "    </importo>")
            PrintLine(1, "    <importo_parziale ")
            PrintLine(1, "      euro=" & Chr(34) & .eImporto_parziale & Chr(34))
            PrintLine(1, "      motivo=" & Chr(34) & .motivo_importo_parziale & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_IMPORTO_PARZIALE").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_IMPORTO_PARZIALE").inserito & Chr(34) & ">")
            PrintLine(1, "    </importo_parziale>")
            PrintLine(1, "    <classe ")
            ' The class element joins the class value, the description index and its text with the
            ' flags of the GIU_CATEGORIA entry.
            PrintLine(1, "      classe=" & Chr(34) & .Classe_giudiziale & Chr(34))
            PrintLine(1, "      indice=" & Chr(34) & .Indice_descrizione_classe_categoria & Chr(34))
            PrintLine(1, "      descrizione=" & Chr(34) & .Descrizione_classe_categoria & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_CATEGORIA").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_CATEGORIA").inserito & Chr(34) & ">")
            PrintLine(1, "    </classe>")
            PrintLine(1, "    <complessita ")
            PrintLine(1, "      complessita=" & Chr(34) & .Complessità_giudiziale & Chr(34))
            ' The g_min and g_max bounds sit on the same complessita element as the chosen
            ' complexity value.
            PrintLine(1, "      gmin=" & Chr(34) & .g_min & Chr(34))
            PrintLine(1, "      gmax=" & Chr(34) & .g_max & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_COMPLESSITA").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_COMPLESSITA").inserito & Chr(34) & ">")
            PrintLine(1, "    </complessita>")
            ' The elements prest01 to prest12 each carry only the two flags of the matching
            ' GIU_PRESTnn entry, except prest10.
            PrintLine(1, "    <prest01")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST01").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST01").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest01>")
            PrintLine(1, "    <prest02")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST02").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST02").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest02>")
            PrintLine(1, "    <prest03")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST03").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST03").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest03>")
            PrintLine(1, "    <prest04")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST04").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST04").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest04>")
            PrintLine(1, "    <prest05")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST05").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST05").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest05>")
            PrintLine(1, "    <prest06")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST06").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST06").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest06>")
            PrintLine(1, "    <prest07")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST07").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST07").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest07>")
            PrintLine(1, "    <prest08")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST08").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST08").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest08>")
            PrintLine(1, "    <prest09")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST09").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST09").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest09>")
            PrintLine(1, "    <prest10")
            ' prest10 also carries the two staff counts ahead of its flags.
            PrintLine(1, "      NUM_ADDETTI85 =" & Chr(34) & .num_addetti85 & Chr(34))
            PrintLine(1, "      NUM_ADDETTI86 =" & Chr(34) & .num_addetti86 & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST10").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST10").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest10>")
            PrintLine(1, "    <prest11")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST11").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST11").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest11>")
            PrintLine(1, "    <prest12")
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_PREST12").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_PREST12").inserito & Chr(34) & ">")
            PrintLine(1, "    </prest12>")
            PrintLine(1, "    <prestazioni ")
            ' The loop writes attributes p1 to p101, one per line, while p102 is written after it
            ' so that it can carry the ">" that ends the start tag. For j = 5 the line is ` p5="`
            ' followed by prestazioni_giudiziali(5) and a closing quote. Slot 0 of the array is
            ' never written, so the array must reach index 102.
            For j As Integer = 1 To 101
                PrintLine(1, " p" & j & "=" & Chr(34) & .prestazioni_giudiziali(j) & Chr(34))
            Next
            PrintLine(1, " p102=" & Chr(34) & .prestazioni_giudiziali(102) & Chr(34) & ">")
            PrintLine(1, "    </prestazioni>")
            ' The documented expenses element again pairs an amount with the flags of its own
            ' entry, GIU_SPESE_DOC.
            PrintLine(1, "    <spese_doc ")
            PrintLine(1, "      euro=" & Chr(34) & .eSpese_documentate & Chr(34))
            PrintLine(1, "      vuoto=" & Chr(34) & .argomenti("GIU_SPESE_DOC").vuoto & Chr(34))
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_SPESE_DOC").inserito & Chr(34) & ">")
            PrintLine(1, "    </spese_doc>")
            ' The last four elements, c4, inarcassa, iva and ritenuta, record only the inserito
            ' flag of their entries and have no vuoto attribute.
            PrintLine(1, "    <c4 ")
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_4").inserito & Chr(34) & ">")
            PrintLine(1, "    </c4>")
            PrintLine(1, "    <inarcassa ")
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_INARCASSA").inserito & Chr(34) & ">")
            PrintLine(1, "    </inarcassa>")
            PrintLine(1, "    <iva ")
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_IVA").inserito & Chr(34) & ">")
            PrintLine(1, "    </iva>")
            PrintLine(1, "    <ritenuta ")
            PrintLine(1, "      inserito=" & Chr(34) & .argomenti("GIU_RITENUTA").inserito & Chr(34) & ">")
            PrintLine(1, "    </ritenuta>")
        End With
    End Sub
End Module
