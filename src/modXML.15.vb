' Copies the child elements of one XML node into the fee record that Lavoro.parcella_attiva
' selects inside the given work object, then asks the program to show that record. Each recognised
' child element name selects a group of fields. Each recognised attribute on that element sets one
' field, or sets the vuoto or inserito flag of an entry in the record's argomenti collection under
' a fixed key. The active index must be set before the call, because every write goes through it.
' Elements or attributes with other names are skipped.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Module modXML

#Region " Accesso in lettura "

    ''' <summary>
    ''' xmlnode is the parent whose direct children are read; deeper descendants are never visited.
    ''' file_attuale must already hold a record at the active index, with entries under every
    ''' argomenti key used below, before any matching attribute is reached.
    ''' </summary>
    Public Sub T_Leggi_parcella_misura(ByVal xmlnode As XmlNode, ByVal file_attuale As clsLavoro)
        Dim xmlnode_stable_child As XmlNode

        ' The children are walked by hand with FirstChild and NextSibling. If xmlnode has no
        ' children, FirstChild is Nothing, the loop body never runs, and only the final macro call
        ' happens.
        xmlnode_stable_child = xmlnode.FirstChild

        Do Until xmlnode_stable_child Is Nothing
            Dim attribute As XmlAttribute
            ' UCase makes element matching case-insensitive, so <Importo> and <IMPORTO> both
            ' match. Text and comment nodes have names such as "#text", so they fall through
            ' without a match and their Attributes are never read. If the same element appears
            ' twice, the later sibling overwrites the earlier values.
            Select Case UCase(xmlnode_stable_child.Name)
                Case "OGGETTO"
                    ' Attributes are applied in document order, and each one is handled on its
                    ' own. An element that carries only some attributes leaves the other fields as
                    ' they were before the call.
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "OGGETTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).oggetto = attribute.Value
                            Case "VUOTO"
                                ' CBool on a string accepts "True" or "False" in any case, and
                                ' also numeric text where "0" gives False and any other number
                                ' gives True. Any other text raises InvalidCastException. That
                                ' stops the whole read partway, with earlier fields already set
                                ' and the macro not run.
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_OGGETTO").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_OGGETTO").inserito = CBool(attribute.Value)
                            Case "PROINT"
                                file_attuale.parcelle(Lavoro.parcella_attiva).proint = CBool(attribute.Value)
                            Case "COORDINAMENTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).coordinamento = CBool(attribute.Value)
                        End Select
                    Next
                Case "RIFERIMENTI"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "RIFERIMENTI"
                                file_attuale.parcelle(Lavoro.parcella_attiva).riferimenti = attribute.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_RIFERIMENTI").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_RIFERIMENTI").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "IMPORTO"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "EURO"
                                ' The EURO text goes through dd before it is stored. The LINK and
                                ' FORMULA values below are stored as the raw attribute text.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = dd(attribute.Value)
                            Case "LINK"
                                ' With Option Strict Off, a String can be assigned directly to a
                                ' property of another type. Any conversion happens implicitly at
                                ' run time and can fail there, not at compile time.
                                file_attuale.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = attribute.Value
                            Case "FORMULA"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = attribute.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_IMPORTO_DELLE_OPERE").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_IMPORTO_DELLE_OPERE").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "IMPORTO_PARZIALE"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "EURO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).eImporto_parziale = dd(attribute.Value)
                            Case "MOTIVO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = attribute.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_IMPORTO_PARZIALE").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_IMPORTO_PARZIALE").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "TIPO"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "TIPO"
                                ' CInt on text parses the number and then rounds halves to even,
                                ' so "2.5" gives 2 and "3.5" gives 4.
                                file_attuale.parcelle(Lavoro.parcella_attiva).tipo_di_intervento = CInt(attribute.Value)
                            Case "CLASSE_1"
                                file_attuale.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = CInt(attribute.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_TIPO_OPERE").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_TIPO_OPERE").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "SPESE"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_SPESE_DM2001").inserito = CBool(attribute.Value)
                        End Select
                    Next
                ' Both element names feed the same fields and the same MIS_SPESE_L143 argomenti
                ' entry. If both are present, the one that comes later wins.
                Case "SPESE_L143", "SPESE_PRIVATI"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "PERC"
                                ' CDbl parses with the current culture's decimal separator, so the
                                ' same text can give different values on machines with different
                                ' regional settings.
                                file_attuale.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = CDbl(attribute.Value)
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_SPESE_L143").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_SPESE_L143").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "SPESE_DOC"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "EURO"
                                ' The EURO text is assigned without going through dd, unlike the
                                ' amounts under IMPORTO and IMPORTO_PARZIALE.
                                file_attuale.parcelle(Lavoro.parcella_attiva).eSpese_documentate = attribute.Value
                            Case "VUOTO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_SPESE_DOC").vuoto = CBool(attribute.Value)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_SPESE_DOC").inserito = CBool(attribute.Value)
                        End Select
                    Next
                ' This element, and the next three, carry only an inserito flag, each for its own
                ' argomenti key.
                Case "C4"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_4").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "INARCASSA"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_INARCASSA").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "IVA"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_IVA").inserito = CBool(attribute.Value)
                        End Select
                    Next
                Case "RITENUTA"
                    For Each attribute In xmlnode_stable_child.Attributes
                        Select Case UCase(attribute.Name)
                            Case "INSERITO"
                                file_attuale.parcelle(Lavoro.parcella_attiva).argomenti("MIS_RITENUTA").inserito = CBool(attribute.Value)
                        End Select
                    Next
            End Select
            ' The next sibling is fetched only after the current element is fully handled.
            ' Reordering this step would skip or repeat elements.
            xmlnode_stable_child = xmlnode_stable_child.NextSibling
        Loop

        ' The macro runs once, after every child has been read, so it sees the record in its final
        ' state. It also runs when the node had no recognised children.
        Esegui_macro(".mostra parcella attiva")
    End Sub

#End Region

End Module
