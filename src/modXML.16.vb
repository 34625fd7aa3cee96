' Copies attribute values from the child elements of an XML node into the active entry of
' file_attuale.parcelle, then runs a macro. T_Leggi_parcella_CTU walks the direct children in
' order and picks a branch by element name. Within that branch, each recognised attribute goes to
' a parcel field or to the vuoto/inserito flags of a keyed entry in argomenti. Every write targets
' parcelle(Lavoro.parcella_attiva), so that index must already point at the intended parcel before
' the call. Unrecognised elements and attributes are skipped silently.
Partial Module modXML
    Public Sub T_Leggi_parcella_CTU(ByVal xmlnode As System.Xml.XmlNode, ByVal file_attuale As clsLavoro)
        Dim c_anag_node As System.Xml.XmlNode
        Dim var_attribute As System.Xml.XmlAttribute
        ' Starting at FirstChild and following NextSibling visits each direct child once. A node
        ' with no children leaves the parcel untouched but still reaches the macro call. A Nothing
        ' xmlnode raises a NullReferenceException here.
        c_anag_node = xmlnode.FirstChild
        'scorro i nodi figli
        Do Until c_anag_node Is Nothing
            ' Names are upper-cased before matching, so "Oggetto" and "OGGETTO" take the same
            ' branch. Text and comment nodes have names such as "#text" that match no Case, so
            ' their Attributes, which is Nothing, is never enumerated. A repeated element
            ' overwrites the values set by the earlier one.
            Select Case UCase$(c_anag_node.Name)
                Case "OGGETTO"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "OGGETTO"
                                ' Text attributes are copied as they are. An absent attribute
                                ' leaves the field with whatever it held before the read.
                                file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = (var_attribute.Value)
                            Case "VUOTO"
                                ' CBool accepts "True"/"False" in any case and numeric strings, so
                                ' "0" gives False and "1" gives True. Any other text throws
                                ' InvalidCastException, which abandons the rest of the read and
                                ' skips the macro.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_OGGETTO").vuoto = CBool(var_attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_OGGETTO").inserito = CBool(var_attribute.Value)
                            Case "PROINT"
                                file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(var_attribute.Value)
                            Case "COORDINAMENTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "RIFERIMENTI"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "RIFERIMENTI"
                                file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = (var_attribute.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_RIFERIMENTI").vuoto = CBool(var_attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_RIFERIMENTI").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "IMPORTO"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "EURO"
                                ' EURO passes through dd, while FORMULA is kept as plain text in
                                ' its own field.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = dd(var_attribute.Value)
                            Case "FORMULA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = (var_attribute.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_IMPORTO_RIF").vuoto = CBool(var_attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_IMPORTO_RIF").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "TIPO"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "TIPO"
                                ' CInt rounds a fractional string to the nearest even integer, so
                                ' "2.5" becomes 2 and "3.5" becomes 4. Non-numeric text throws.
                                file_attuale.parcelle(Lavoro.parcella_attiva).tipo_Ctu = CInt(var_attribute.Value)
                            Case "INSERITO"
                                ' Unlike the three branches above, there is no VUOTO case, so a
                                ' VUOTO attribute on TIPO is ignored.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_TIPO_PREST").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "SPESE"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "INSERITO"
                                ' From here through RITENUTA, each branch reads only INSERITO into
                                ' its own argomenti key and ignores every other attribute on the
                                ' element.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_SPESE_DM2001").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "SPESE_DOC"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "EURO"
                                ' The attribute string is assigned with no explicit conversion, so
                                ' how the text is stored depends on the declared type of
                                ' eSpese_documentate.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = var_attribute.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_SPESE_DOC").vuoto = CBool(var_attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_SPESE_DOC").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "C4"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_4").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "INARCASSA"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_INARCASSA").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "IVA"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_IVA").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute
                Case "RITENUTA"
                    For Each var_attribute In c_anag_node.Attributes
                        Select Case UCase$(var_attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("CTU_RITENUTA").inserito = CBool(var_attribute.Value)
                        End Select
                    Next var_attribute

            End Select
            ' The advance runs after the Select for every node, matched or not, so unknown
            ' elements cannot stall the loop.
            c_anag_node = c_anag_node.NextSibling
        Loop

        ' Called once, after all children are read, so the macro sees the fully loaded parcel. It
        ' runs even when no element matched.
        Esegui_macro(".mostra parcella attiva")

    End Sub


End Module
