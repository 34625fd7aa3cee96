' Turns one CTU fee entry of a job into XML elements written to the open file number 1. XML_valido
' prepares free text for use inside double-quoted attribute values. T_Salva_parcella_CTU_in_XML
' calls it for the object, the references and the works formula, while numbers and flags are
' written unchanged. Each element holds its data in attributes, mostly a value plus the vuoto and
' inserito flags of the matching argomenti entry.
Partial Module modXML
    Public Function XML_valido(ByVal t As String) As String
        Dim tt As String
        ' Line breaks are swapped for the "\\\" marker before any escaping, and no later
        ' replacement touches a backslash, so the marker reaches the output unchanged.
        tt = Substr(vbCrLf, "\\\", t)
        ' Ampersands, angle brackets and double quotes become numeric references so the value cannot
        ' end the attribute or open a tag; the ampersand first, so the references are not escaped again.
        tt = Substr("&", "&#38;", tt)
        tt = Substr("<", "&#60;", tt)
        tt = Substr(">", "&#62;", tt)
        tt = Substr("""", "&#34;", tt)
        ' Accented letters and the symbols below are also written as numeric references, so these
        ' characters appear in the file only as ASCII text.
        tt = Substr("à", "&#224;", tt)
        tt = Substr("è", "&#232;", tt)
        tt = Substr("é", "&#233;", tt)
        tt = Substr("ì", "&#236;", tt)
        tt = Substr("ù", "&#249;", tt)
        tt = Substr("ò", "&#242;", tt)
        tt = Substr("°", "&#176;", tt)
        tt = Substr("ç", "&#231;", tt)
        tt = Substr("ø", "&#248;", tt)
        tt = Substr("€", "&#8364;", tt)
        tt = Substr("@", "&#64;", tt)
        tt = Substr("£", "&#163;", tt)
        tt = Substr("$", "&#36;", tt)
        tt = Substr("*", "&#42;", tt)
        tt = Substr("%", "&#37;", tt)

        tt = Substr(vbCrLf, "&#13;&#10;", tt)
        Return tt
    End Function
    ''' <summary>
    ''' Writes every element for the entry at index f of lavoro.parcelle and no enclosing element of
    ''' its own. File number 1 must already be open for output, or PrintLine raises an error.
    ''' </summary>
    Public Sub T_Salva_parcella_CTU_in_XML(ByVal lavoro As clsLavoro, ByVal f As Integer)
        With lavoro.parcelle.Item(f)
            PrintLine(1, "    <oggetto ")
            ' Only free-text fields go through XML_valido; proint, coordinamento, the amounts and
            ' Tipo_ctu are concatenated as they are.
            PrintLine(1, "      oggetto=""" & XML_valido(.Oggetto) & """")
            PrintLine(1, "      vuoto=""" & .argomenti("CTU_OGGETTO").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_OGGETTO").inserito & """")
            PrintLine(1, "      proint=""" & .proint & """")
            ' The closing angle bracket is added to the last attribute, so the opening tag spans
            ' several lines and the element has no content.
            PrintLine(1, "      coordinamento=""" & .coordinamento & """>")
            PrintLine(1, "    </oggetto>")

            PrintLine(1, "    <riferimenti ")
            PrintLine(1, "      riferimenti=""" & XML_valido(.Riferimenti) & """")
            PrintLine(1, "      vuoto=""" & .argomenti("CTU_RIFERIMENTI").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_RIFERIMENTI").inserito & """>")
            PrintLine(1, "    </riferimenti>")

            PrintLine(1, "    <importo ")
            PrintLine(1, "      euro=""" & .eImporto_delle_opere & """")
            PrintLine(1, "      formula=""" & XML_valido(.Formula_delle_opere) & """")
            PrintLine(1, "      vuoto=""" & .argomenti("CTU_IMPORTO_RIF").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_IMPORTO_RIF").inserito & """>")
            PrintLine(1, "    </importo>")

            PrintLine(1, "    <tipo ")
            PrintLine(1, "      tipo=""" & .Tipo_ctu & """")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_TIPO_PREST").inserito & """>")
            PrintLine(1, "    </tipo>")

            ' spese, c4, inarcassa, iva and ritenuta record only the inserito flag of their
            ' argomenti entry.
            PrintLine(1, "    <spese ")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_SPESE_DM2001").inserito & """>")
            PrintLine(1, "    </spese>")

            PrintLine(1, "    <spese_doc ")
            PrintLine(1, "      euro=""" & .espese_documentate & """")
            PrintLine(1, "      vuoto=""" & .argomenti("CTU_SPESE_DOC").vuoto & """")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_SPESE_DOC").inserito & """>")
            PrintLine(1, "    </spese_doc>")

            PrintLine(1, "    <c4 ")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_4").inserito & """>")
            PrintLine(1, "    </c4>")

            PrintLine(1, "    <inarcassa ")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_INARCASSA").inserito & """>")
            PrintLine(1, "    </inarcassa>")

            PrintLine(1, "    <iva ")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_IVA").inserito & """>")
            PrintLine(1, "    </iva>")

            PrintLine(1, "    <ritenuta ")
            PrintLine(1, "      inserito=""" & .argomenti("CTU_RITENUTA").inserito & """>")
            PrintLine(1, "    </ritenuta>")
        End With
    End Sub
End Module
