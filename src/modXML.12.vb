' Fills the currently selected parcel of a job from one XML element, then runs a macro once all of
' its data is in place. Only the first level of child elements is walked, and each is recognised
' by its upper-cased name. Each recognised child writes its attributes into the parcel at index
' Lavoro.parcella_attiva of file_attuale.parcelle: either plain fields (subject, references,
' amounts, class, complexity, staff counts) or the vuoto/inserito flags of the argomenti entry
' keyed "GIU_" plus the section name. The shared index Lavoro.parcella_attiva must already point
' at an existing parcel, because nothing here creates or selects one. After the walk, the ".mostra
' parcella attiva" macro runs through modTExec.Esegui_macro.
Partial Module modXML
    ''' <summary>
    ''' Loads the court-fee parcel data from the children of xmlnode. It never reads xmlnode's own
    ''' attributes, and nested grandchildren are ignored. Each target is reached through the shared
    ''' Lavoro.parcella_attiva, not through an index taken from file_attuale, so the caller must set
    ''' that index before calling. Values that CBool or CInt cannot convert raise an exception
    ''' partway through, and the fields already written stay written.
    ''' </summary>
    Public Sub T_Leggi_parcella_giudiziali(ByVal xmlnode As System.Xml.XmlNode, ByVal file_attuale As clsLavoro)
        Dim nodo As System.Xml.XmlNode
        Dim attributo As System.Xml.XmlAttribute
        Dim num As Integer

        ' Walks siblings from FirstChild to NextSibling, so every node kind is visited. Text,
        ' comment and whitespace nodes have names such as "#text" that match no Case, so they are
        ' passed over and their Attributes collection is never enumerated.
        nodo = xmlnode.FirstChild
        While Not nodo Is Nothing
            ' Element names are matched in upper case, so "Oggetto" and "OGGETTO" are handled
            ' alike. Unknown elements are skipped without error. If the same element appears
            ' twice, the later one overwrites the fields set by the earlier one.
            Select Case UCase(nodo.Name)
                Case "OGGETTO"
                    ' Attribute names are also compared in upper case. Attributes are applied in
                    ' document order, and names not listed in the inner Select are ignored.
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "OGGETTO"
                                ' The raw attribute text is stored first. The next line then
                                ' replaces it with the result of modEnum.Substr, called with the
                                ' three-backslash marker, vbCrLf and the stored text, so only that
                                ' result remains in oggetto.
                                file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = attributo.Value
                                file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = modEnum.Substr("\\\", vbCrLf, file_attuale.parcelle(Lavoro.parcella_attiva).oggetto)
                            Case "VUOTO"
                                ' VUOTO and INSERITO are converted with CBool. Strings such as
                                ' "True", "False" or a number are accepted, with any non-zero
                                ' number giving True. Other text throws InvalidCastException.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_OGGETTO").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_OGGETTO").inserito = CBool(attributo.Value)
                            Case "PROINT"
                                ' PROINT and COORDINAMENTO are plain Boolean fields of the parcel
                                ' itself, not entries of argomenti, even though they come from the
                                ' same OGGETTO element.
                                file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(attributo.Value)
                            Case "COORDINAMENTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(attributo.Value)
                        End Select
                    Next
                Case "RIFERIMENTI"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "RIFERIMENTI"
                                file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_RIFERIMENTI").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_RIFERIMENTI").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "IMPONIBILE"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "EURO"
                                ' The taxable amount is read from the EURO attribute, and the
                                ' string is passed through modEnum.dd before it is stored.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImponibile = modEnum.dd(attributo.Value)
                        End Select
                    Next
                Case "IMPORTO"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "EURO"
                                ' The works amount goes through modEnum.dd like the taxable
                                ' amount. LINK and FORMULA in the same element are stored as raw
                                ' strings, alongside the amount.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = modEnum.dd(attributo.Value)
                            Case "LINK"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = attributo.Value
                            Case "FORMULA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_IMPORTO_DELLE_OPERE").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_IMPORTO_DELLE_OPERE").inserito = CBool(attributo.Value)
                        End Select
                    Next
                ' The partial amount keeps its reason (MOTIVO) next to the EURO value. Both belong
                ' to the GIU_IMPORTO_PARZIALE section flags.
                Case "IMPORTO_PARZIALE"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_parziale = modEnum.dd(attributo.Value)
                            Case "MOTIVO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_IMPORTO_PARZIALE").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_IMPORTO_PARZIALE").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "CLASSE"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "CLASSE"
                                ' CLASSE, INDICE and DESCRIZIONE are kept as three separate
                                ' fields. The flags for this element go to the argomenti key
                                ' "GIU_CATEGORIA", not a key built from "CLASSE".
                                file_attuale.parcelle(Lavoro.parcella_attiva).classe_giudiziale = attributo.Value
                            Case "INDICE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = attributo.Value
                            Case "DESCRIZIONE"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_CATEGORIA").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_CATEGORIA").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "COMPLESSITA"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "COMPLESSITA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Complessità_giudiziale = attributo.Value
                            Case "GMIN"
                                ' GMIN and GMAX are assigned straight from the attribute string.
                                ' Any conversion is left to the assignment into the field's
                                ' declared type.
                                file_attuale.parcelle(Lavoro.parcella_attiva).g_min = attributo.Value
                            Case "GMAX"
                                file_attuale.parcelle(Lavoro.parcella_attiva).g_max = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_COMPLESSITA").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_COMPLESSITA").inserito = CBool(attributo.Value)
                        End Select
                    Next
                ' PREST01 to PREST12 each map only to the vuoto/inserito flags of the argomenti
                ' key of the same name with a "GIU_" prefix. The one exception is PREST10, which
                ' also carries staff counts.
                Case "PREST01"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST01").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST01").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST02"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST02").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST02").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST03"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST03").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST03").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST04"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST04").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST04").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST05"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST05").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST05").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST06"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST06").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST06").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST07"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST07").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST07").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST08"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST08").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST08").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST09"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST09").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST09").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST10"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "NUM_ADDETTI85"
                                ' CInt rounds a fractional text to the nearest integer, with
                                ' halves going to the even value: "2.5" gives 2 and "3.5" gives 4.
                                ' Text that is not numeric throws.
                                file_attuale.parcelle(Lavoro.parcella_attiva).num_addetti85 = CInt(attributo.Value)
                            Case "NUM_ADDETTI86"
                                file_attuale.parcelle(Lavoro.parcella_attiva).num_addetti86 = CInt(attributo.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST10").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST10").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST11"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST11").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST11").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "PREST12"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST12").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_PREST12").inserito = CBool(attributo.Value)
                        End Select
                    Next
                ' Unlike the other elements, every attribute of PRESTAZIONI is used. Its name
                ' encodes an index into prestazioni_giudiziali, and no name is checked against a
                ' fixed list.
                Case "PRESTAZIONI"
                    For Each attributo In nodo.Attributes
                        ' The first character of the attribute name is dropped, and Val reads the
                        ' leading digits of the rest. For example, "P07" gives Mid "07", which Val
                        ' turns into 7. "P12x" gives 12. A name with no digits after the first
                        ' character, or only one character long, gives 0. Names are not
                        ' upper-cased here, and the first character is skipped whatever it is.
                        num = CInt(Val(Mid(attributo.Name, 2)))
                        ' The computed index must fall within the bounds of
                        ' prestazioni_giudiziali. The value is converted with CBool, so "True" or
                        ' "1" marks that service as selected.
                        file_attuale.parcelle(Lavoro.parcella_attiva).prestazioni_giudiziali(num) = CBool(attributo.Value)
                    Next
                Case "SPESE_DOC"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "EURO"
                                ' Here the EURO text is assigned directly to eSpese_documentate
                                ' without going through modEnum.dd, so any conversion depends on
                                ' that field's declared type.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = attributo.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_SPESE_DOC").vuoto = CBool(attributo.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_SPESE_DOC").inserito = CBool(attributo.Value)
                        End Select
                    Next
                ' C4, INARCASSA, IVA and RITENUTA each carry only an INSERITO flag. Their vuoto
                ' flag is left as it was before the load.
                Case "C4"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "INSERITO"
                                ' The element name C4 maps to the argomenti key "GIU_4", without
                                ' the letter, unlike the other sections.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_4").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "INARCASSA"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_INARCASSA").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "IVA"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_IVA").inserito = CBool(attributo.Value)
                        End Select
                    Next
                Case "RITENUTA"
                    For Each attributo In nodo.Attributes
                        Select Case UCase(attributo.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("GIU_RITENUTA").inserito = CBool(attributo.Value)
                        End Select
                    Next

            End Select
            ' The advance happens after the Select for every node, matched or not, so the loop
            ' always ends when the last sibling is passed.
            nodo = nodo.NextSibling
        End While

        ' The macro runs once, after every child has been applied, even when xmlnode has no
        ' children. It therefore sees the parcel in its fully loaded state. It does not run if a
        ' conversion above throws first.
        modTExec.Esegui_macro(".mostra parcella attiva")
    End Sub
End Module
