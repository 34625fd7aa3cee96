' Fills a clsLavoro from a parsed XML job document by walking the node tree depth first.
' DisplayXmlNode handles the node it is given, then calls itself on each child in document order,
' so a single call on the document or root element reaches every node. When leggo_sessione is
' True, attributes of SESSIONE elements are copied into the job's header, client, professional and
' QE fields. For each PARCELLA element whose TIPO is one of the parcel types handled here, the
' method creates a parcel with T_Crea_parcella and passes the same element to a type-specific
' T_Leggi_parcella_* reader. Because the walk follows document order, a later element overwrites
' values set by an earlier one, and anything a SESSIONE attribute writes into must already exist
' when that element is reached.
Imports System.Xml

Partial Friend Module modXML
    ''' <summary>
    ''' leggo_sessione is passed unchanged to every recursive call, so it turns session reading on
    ''' or off for the whole subtree. Element and attribute names are compared after UCase, so
    ''' "Sessione" and "SESSIONE" both match. Elements with any other name, and all non-element
    ''' nodes, change nothing here but are still descended into.
    ''' </summary>
    Public Sub DisplayXmlNode(ByVal xmlnode As XmlNode, ByVal file_attuale As clsLavoro, ByVal leggo_sessione As Boolean)
        Dim nodex As XmlNode
        Select Case xmlnode.NodeType
            Case XmlNodeType.Element
                Select Case UCase(xmlnode.Name)
                    Case "SESSIONE"
                        ' When leggo_sessione is False, the SESSIONE attributes are skipped and
                        ' file_attuale keeps its current values, yet the element's children are
                        ' still visited below.
                        If leggo_sessione Then
                            If xmlnode.Attributes.Count > 0 Then
                                ' Attributes are applied in the order the parser returns them.
                                ' Attributes that are not listed are ignored, and a field whose
                                ' attribute is absent keeps its previous value. Two names that
                                ' differ only in case fall into the same Case, so the later one
                                ' wins.
                                For Each att1 As XmlAttribute In xmlnode.Attributes
                                    Select Case UCase(att1.Name)
                                        Case "SOTTOVERSIONE"

                                            ' Val reads only the leading number and returns 0 when
                                            ' there is none, so "3abc" gives 3 and "x" gives 0.
                                            ' CInt then rounds half to even, so "2.5" gives 2.
                                            ' Unlike PRESTAZIONI below, this conversion does not
                                            ' throw on non-numeric text.
                                            file_attuale.sv = CInt(Val(att1.Value))
                                        Case "DATA"
                                            ' The date is stored as the raw attribute string, with
                                            ' no parsing or validation.
                                            file_attuale.Data = att1.Value
                                        Case "PRESTAZIONI"
                                            ' CInt on the raw string throws InvalidCastException
                                            ' for empty or non-numeric text. Nothing here catches
                                            ' it, so the exception leaves the whole recursive walk
                                            ' and the remaining nodes are not read.
                                            file_attuale.num_prest = CInt(att1.Value)
                                        Case "DATI_COM"
                                            ' Each free-text client, professional and job field
                                            ' passes through modEnum.Substr with the arguments
                                            ' "\\\" and vbCrLf before it is stored, so all of
                                            ' these fields get the same treatment.
                                            file_attuale.Cliente.denominazione = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "TITOLO"
                                            file_attuale.Cliente.titolo = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "ENTE"
                                            file_attuale.Cliente.ente = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "INDIRIZZO_COM"
                                            file_attuale.Cliente.indirizzo = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "CAP_COM"
                                            file_attuale.Cliente.cap = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "LOCALITA_COM"
                                            file_attuale.Cliente.località = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "FISCO_COM"
                                            file_attuale.Cliente.fisco = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "IVA_COM"
                                            file_attuale.Cliente.iva = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "DELIBERA_COM"
                                            file_attuale.Cliente.delibera = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "PUBBLICO"
                                            ' CBool accepts "True" or "False" in any case, and
                                            ' numeric text, where "0" gives False and any other
                                            ' number gives True. Any other text throws.
                                            file_attuale.Cliente.pubblico = CBool(att1.Value)
                                        Case "DATI_PROF"
                                            file_attuale.Professionista.denominazione = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "INDIRIZZO_PROF"
                                            file_attuale.Professionista.indirizzo = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "CAP_PROF"
                                            file_attuale.Professionista.cap = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "LOCALITA_PROF"
                                            file_attuale.Professionista.località = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "FISCO_PROF"
                                            file_attuale.Professionista.fisco = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "IVA_PROF"
                                            file_attuale.Professionista.iva = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "ALBO_PROF"
                                            file_attuale.Professionista.albo = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "NUM_ALBO"
                                            file_attuale.Professionista.num_iscrizione = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "POLIZZA_PROF"
                                            file_attuale.Professionista.polizza = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "DENOMINAZIONE"
                                            ' The job's own description, location, city, province
                                            ' and address use the same Substr call as the client
                                            ' and professional fields.
                                            file_attuale.Denominazione_lavoro = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "LUOGO"
                                            file_attuale.Luogo_lavoro = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "CITTA"
                                            file_attuale.città = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "PROVINCIA"
                                            file_attuale.provincia = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "INDIRIZZO"
                                            file_attuale.indirizzo = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "DESCR_PRESTAZIONI"
                                            file_attuale.Descrizione_prestazioni = modEnum.Substr("\\\", vbCrLf, att1.Value)
                                        Case "IMPORTO_PRINCIPALE_EURO"
                                            ' Only the main amount and the copy cost go through
                                            ' modEnum.dd before CDec. The QE amounts further down
                                            ' convert the raw attribute text directly.
                                            file_attuale.eImporto_delle_opere = CDec(modEnum.dd(att1.Value))
                                        Case "COSTO_COPIA"
                                            file_attuale.costo_copia = CDec(modEnum.dd(att1.Value))
                                        Case "FORMULA"
                                            ' The formula and the class description are stored
                                            ' verbatim, without the Substr call that the other
                                            ' text fields go through.
                                            file_attuale.Formula_delle_opere = att1.Value
                                        Case "CLASSE_PRINCIPALE"
                                            ' As with PRESTAZIONI, CInt throws when the text is
                                            ' empty or not numeric.
                                            file_attuale.Classe_categoria_principale = CInt(att1.Value)
                                        Case "DESCRIZIONE_PRINCIPALE"
                                            file_attuale.Descrizione_Classe_categoria_principale = att1.Value

                                        Case "VUOTO"
                                            ' This writes into parcelle(1), so when the SESSIONE
                                            ' element is visited a parcel must already exist at
                                            ' index 1 with an "OPE_OGGETTO" argument. PARCELLA
                                            ' elements that come later in the document cannot
                                            ' provide that parcel, because the walk has not
                                            ' reached them yet.
                                            file_attuale.parcelle(1).argomenti("OPE_OGGETTO").vuoto = CBool(att1.Value)
                                        Case "INSERITO"
                                            file_attuale.parcelle(1).argomenti("OPE_OGGETTO").inserito = CBool(att1.Value)
                                        Case "QE_EIVA4"
                                            ' Each QE amount converts its raw string with CDec,
                                            ' which parses according to the current culture. The
                                            ' decimal separator in the file must therefore match
                                            ' the machine's settings, and empty text throws.
                                            file_attuale.QE.eIva4 = CDec(att1.Value)
                                        Case "QE_EIVA10"
                                            file_attuale.QE.eIva10 = CDec(att1.Value)
                                        Case "QE_EIVA20"
                                            file_attuale.QE.eIva20 = CDec(att1.Value)
                                        Case "QE_ESIC"
                                            file_attuale.QE.eSic = CDec(att1.Value)
                                        Case "QE_EOUT"
                                            file_attuale.QE.eOut = CDec(att1.Value)
                                        Case "ETARGET"
                                            file_attuale.QE.eObiettivo = CDec(att1.Value)
                                        Case "QE_EALL"
                                            file_attuale.QE.eAll = CDec(att1.Value)
                                        Case "QE_EIMP"
                                            file_attuale.QE.eImp = CDec(att1.Value)
                                        Case "QE_EACQ"
                                            file_attuale.QE.eAcq = CDec(att1.Value)
                                        Case "QE_ECOM"
                                            file_attuale.QE.eCom = CDec(att1.Value)
                                        Case "QE_EASS"
                                            file_attuale.QE.eAss = CDec(att1.Value)
                                        Case "QE_EPUB"
                                            file_attuale.QE.ePub = CDec(att1.Value)
                                        Case "QE_EACC"
                                            file_attuale.QE.eAcc = CDec(att1.Value)
                                        Case "QE_EFAC1"
                                            file_attuale.QE.eFac1 = CDec(att1.Value)
                                        Case "QE_EFAC2"
                                            file_attuale.QE.eFac2 = CDec(att1.Value)
                                        Case "QE_TXT1"
                                            ' The two QE text fields are stored verbatim.
                                            file_attuale.QE.txt1 = att1.Value
                                        Case "QE_TXT2"
                                            file_attuale.QE.txt2 = att1.Value
                                    End Select
                                Next
                            End If
                        End If
                    Case "PARCELLA"
                        ' Every attribute is checked, but only those named TIPO, in any case, act;
                        ' any other attribute of PARCELLA is ignored here. The reader receives the
                        ' whole element, so it can look at the other attributes and the children
                        ' itself.
                        If xmlnode.Attributes.Count > 0 Then
                            Dim tipo_parcella As String
                            For Each chd As XmlAttribute In xmlnode.Attributes
                                If UCase(chd.Name) = "TIPO" Then
                                    tipo_parcella = UCase(chd.Value)
                                    Select Case tipo_parcella
                                        ' Several TIPO values can select the same parcel kind:
                                        ' "OPE_PUBBLICO" produces the same "PROGETTO" parcel. The
                                        ' parcel is created first, and then the element and the
                                        ' job are passed to the matching reader.
                                        Case "PROGETTO", "OPE_PUBBLICO"
                                            T_Crea_parcella(file_attuale, "PROGETTO")
                                            T_Leggi_parcella_progetto(xmlnode, file_attuale)
                                        ' Select Case runs only the first Case that matches, so
                                        ' the value "494" always ends here. The later Case that
                                        ' also lists "494" is reached only by "OPE_494".
                                        Case "494"
                                            T_Crea_parcella(file_attuale, "494")
                                            T_Leggi_parcella_494(xmlnode, file_attuale)
                                        Case "GIUDIZIALI", "OPE_GIUDIZIALI"
                                            ' "OPE_GIUDIZIALI" is treated the same as
                                            ' "GIUDIZIALI".
                                            T_Crea_parcella(file_attuale, "GIUDIZIALI")
                                            T_Leggi_parcella_giudiziali(xmlnode, file_attuale)
                                        Case "AMBIENTE"
                                            ' For this type and for every other type handled by a
                                            ' bare loop below, the children are walked and each
                                            ' name is upper-cased into nome. No parcel is created
                                            ' and nothing is stored, so these types leave
                                            ' file_attuale unchanged.
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)
                                                nodex = nodex.NextSibling
                                            End While
                                        Case "ESPROPRIO"
                                            ' Same child-name loop as AMBIENTE; file_attuale is
                                            ' left unchanged.
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "MISURA", "OPE_MISURA"
                                            ' "MISURA" and "OPE_MISURA" both create a "MISURA"
                                            ' parcel, which is then filled by its own reader.
                                            T_Crea_parcella(file_attuale, "MISURA")
                                            T_Leggi_parcella_misura(xmlnode, file_attuale)
                                        Case "VARIANTI"
                                            ' Same child-name loop as AMBIENTE; nothing is stored.
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "PRIVATI", "OPE_PRIVATI"
                                            ' "PRIVATI" and "OPE_PRIVATI" share one parcel kind
                                            ' and one reader.
                                            T_Crea_parcella(file_attuale, "PRIVATI")
                                            T_Leggi_parcella_privati(xmlnode, file_attuale)
                                        ' Only "OPE_494" reaches this branch, and it does the same
                                        ' as the "494" case above.
                                        Case "494", "OPE_494"
                                            T_Crea_parcella(file_attuale, "494")
                                            T_Leggi_parcella_494(xmlnode, file_attuale)
                                        Case "CTU", "OPE_CTU"
                                            ' "CTU" and "OPE_CTU" both create a "CTU" parcel.
                                            T_Crea_parcella(file_attuale, "CTU")
                                            T_Leggi_parcella_CTU(xmlnode, file_attuale)
                                        Case "RESPONS"
                                            ' This loop and the ones that follow, down to
                                            ' PIANIURB, only read the child names and store
                                            ' nothing.
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "SUPPORTO"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "RILIEVO"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "RILMAN"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "COLLAUDO"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "TECNICO"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "TECNICOPRIVATI"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "VACAZIONE"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "DISCREZIONE"
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While
                                        Case "PIANIURB"
                                            ' PIANIURB is the last TIPO value listed. Any value
                                            ' not listed matches no Case, so it creates nothing
                                            ' and is ignored without an error.
                                            nodex = xmlnode.FirstChild
                                            While Not nodex Is Nothing
                                                Dim nome As String = UCase(nodex.Name)

                                                nodex = nodex.NextSibling
                                            End While

                                    End Select
                                End If
                            Next

                        End If
                End Select
            ' Text, CDATA, comment, processing-instruction and declaration nodes match a Case but
            ' do nothing. Node types not listed, such as the document node itself, also pass
            ' through without action, so the walk can start from an XmlDocument.
            Case XmlNodeType.Text, XmlNodeType.CDATA
            Case XmlNodeType.Comment
            Case XmlNodeType.ProcessingInstruction, XmlNodeType.XmlDeclaration

        End Select
        ' Display child parameters.
        Dim child As XmlNode = xmlnode.FirstChild
        ' The recursion runs after this node's own handling, including for PARCELLA, so the
        ' children a T_Leggi_parcella_* reader has already read are visited again here. They
        ' change nothing unless one of them is itself named SESSIONE or PARCELLA. The call stack
        ' grows with the depth of element nesting.
        While Not (child Is Nothing)
            ' The same file_attuale and leggo_sessione go to every call, so every node in the tree
            ' writes into one job object.
            DisplayXmlNode(child, file_attuale, leggo_sessione)
            child = child.NextSibling
        End While
    End Sub

End Module
