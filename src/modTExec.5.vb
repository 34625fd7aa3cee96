' Builds a new fee parcel (clsParcella) for a job, appends it to the job's parcelle collection and
' fills it with the arguments that its kind needs, each one created through T_Crea_argomento with
' a key, a short label, a numeric code, a long description and a flag. The uppercased kind string
' picks the branch. R000 empties the collection and builds a summary parcel with one argument per
' entry of modCOMPENSI.tipi_parcelle. Each other kind adds a fixed, prefix-keyed list (GAR_, GIU_,
' PRO_, PRI_, MIS_, SIC_, CTU_). Shared module state is involved too: modTARIFA.sotto_versione
' picks the MIS expense argument, and modCOMPENSI.Lavoro is written after the MIS and CTU type
' arguments are created. The newly appended parcel always ends up as the job's active parcel.
Partial Module modTExec

    ''' <summary>
    ''' d receives the new parcel at the end of d.parcelle. tipo is matched without regard to case,
    ''' and because it is ByVal the uppercasing below leaves the caller's string unchanged. The
    ''' Select has no Case Else, so an unmatched tipo still yields a parcel, and that parcel still
    ''' becomes active. This includes an empty string or a misspelt kind. Such a parcel carries only
    ''' its tipo, with no description and no arguments.
    ''' </summary>
    Public Sub T_Crea_parcella(ByVal d As clsLavoro, ByVal tipo As String)

        ' The new parcel is appended to d.parcelle before any argument is created, so every later
        ' access reaches it through its index in the collection rather than through this variable.
        Dim obja_parametri As clsParcella
        ' Holds the parcel count taken before the append, so i + 1 is the new parcel's index. The
        ' R000 branch reuses it as its loop counter, which does not disturb that branch because it
        ' only addresses Item(1).
        Dim i As Integer
        Dim opar As clsTipoParcella

        ' A fresh parcel is built on every call, so repeated calls with the same kind add separate
        ' parcels side by side; only R000 removes the existing ones.
        obja_parametri = New clsParcella
        opar = New clsTipoParcella

        ' Uppercasing first lets callers pass the kind in any case, since every Case label below
        ' is written in uppercase.
        tipo = UCase(tipo)

        ' OPE_PUBBLICO is folded into PROGETTO here, so both spellings store PROGETTO as the
        ' parcel kind and take the PROGETTO branch.
        If tipo = "OPE_PUBBLICO" Then tipo = "PROGETTO"

        ' The kind is recorded after normalisation, so the stored tipo is always uppercase and
        ' never OPE_PUBBLICO.
        obja_parametri.tipo = tipo

        ' A summary parcel replaces everything already in the job. Clearing before the count makes
        ' i zero, so the summary lands at index 1, which the R000 branch addresses directly.
        If tipo = "R000" Then
            d.parcelle.Clear()
        End If

        ' Counted before the append. For example, with two parcels already present i is 2, the new
        ' parcel becomes Item(3), and every Item(i + 1) below reaches it.
        i = d.parcelle.Count
        d.parcelle.Add(obja_parametri)

        ' Each branch first sets the parcel's description, then creates its arguments in a fixed
        ' order. In the fixed lists the fourth parameter of T_Crea_argomento is always 2 or 3, and
        ' the last parameter is True only for GIU_COMPLESSITA.
        Select Case tipo
            Case "R000" ' parcella riepilogativa (generata automaticamente)
                ' Item(1) is the parcel just added, because the collection was emptied before the
                ' append.
                With d.parcelle.Item(1)
                    .oggetto = "RIEPILOGO"
                    .descrizione = "Riepilogo degli onorari"
                End With

                ' Creates one summary argument per registered parcel kind, walking the collection
                ' with 1-based indices. Each argument reuses that kind's chiave, dida and
                ' descrizione. An empty tipi_parcelle leaves the summary with no arguments at all.
                For i = 1 To modCOMPENSI.tipi_parcelle.Count
                    ' Enabled kinds pass their own tipo code. Disabled kinds are still listed, but
                    ' with the fixed code 10 in its place, so the summary keeps exactly one entry
                    ' per registered kind whatever abilitata says.
                    If modCOMPENSI.tipi_parcelle.Item(i).abilitata Then
                        Call T_Crea_argomento(d.parcelle.Item(1) _
                            , modCOMPENSI.tipi_parcelle.Item(i).chiave _
                            , modCOMPENSI.tipi_parcelle.Item(i).dida _
                            , modCOMPENSI.tipi_parcelle.Item(i).tipo _
                            , modCOMPENSI.tipi_parcelle.Item(i).descrizione _
                            , False)
                    Else
                        ' Identical to the call above except for the fourth parameter, where 10
                        ' replaces the kind's own tipo.
                        Call T_Crea_argomento(d.parcelle.Item(1) _
                            , modCOMPENSI.tipi_parcelle.Item(i).chiave _
                            , modCOMPENSI.tipi_parcelle.Item(i).dida _
                            , 10 _
                            , modCOMPENSI.tipi_parcelle.Item(i).descrizione _
                            , False)
                    End If
                Next 'i

                d.parcella_attiva = 0
            ' GAR and OPE_GAR share one branch whose keys all start with GAR_. From here on, every
            ' branch addresses the new parcel as Item(i + 1).
            Case "GARA", "OPE_GARA"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Parametri per la determinazione dei bellanix da porre in gara" & " (regolamento provvisorio)"
                End With

                ' The identification arguments come first, all with code 2: object, description,
                ' total amount, partial amount or progress, and category.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                    "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                    "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_IMPORTO_DELLE_OPERE", _
                    "Importo opere", 2, _
                    "Importo delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_IMPORTO_PARZIALE", _
                    "Importo parziale", 2, _
                    "Importo parziale delle opere/Stato di avanzamento", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_CATEGORIA", _
                    "Categoria opere", 2, _
                        "Categoria delle opere", False)

                ' The eleven service arguments GAR_PREST01 to GAR_PREST11 share the long
                ' description Prestazioni and differ only in key and short label.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST01", _
                    "Pianificazione Programmazione", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST02", _
                    "Studi fattibilità", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST03", _
                    "Stime valutazioni", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST04", _
                    "Rilievi studi analisi", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST05", _
                    "Piani economici", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST06", _
                    "Progettazione preliminare", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST07", _
                    "Progettazione definitiva", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST08", _
                    "Progettazione esecutiva", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST09", _
                    "Esecuzione dei lavori", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST10", _
                    "Verifiche e collaudi", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_PREST11", _
                    "Monitoraggi", 2, _
                        "Prestazioni", False)

                ' Documented expenses keep code 2, unlike the contribution, tax and withholding
                ' arguments that follow.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                ' The two pension contributions, VAT and withholding close the list, and they are
                ' the only GAR_ arguments created with code 3.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GAR_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
            ' GIU_ and OPE_GIUDIZIALI build a list shaped like the GAR_ one, with four
            ' differences. The amounts are named as values of the work. A complexity argument is
            ' added. There are twelve service arguments, and their labels come in a different
            ' order.
            Case "GIUDIZIALI", "OPE_GIUDIZIALI"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Compensi determinati" & " in base ai parametri giudiziali ai sensi del DM 140/2012"
                End With

                ' The identification arguments again come first with code 2, using the GIU_
                ' prefix.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                    "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                    "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_IMPORTO_DELLE_OPERE", _
                    "Valore opera", 2, _
                    "Valore dell'opera", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_IMPORTO_PARZIALE", _
                    "Valore parziale", 2, _
                    "Valore parziale dell'opera/Stato di avanzamento", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_CATEGORIA", _
                    "Descrizione funz.opere", 2, _
                        "Descrizione funzionale delle opere", False)

                ' GIU_COMPLESSITA is the only argument in this routine created with True as its
                ' last parameter.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_COMPLESSITA", _
                    "Grado di complessità", 2, _
                        "Complessità delle opere", True)

                ' GIU_PREST01 to GIU_PREST12 all carry the long description Prestazioni and are
                ' told apart only by key and short label.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST01", _
                    "Premesse e fattibilità", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST02", _
                    "Stime e valutazioni", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST03", _
                    "Rilievi e analisi", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST04", _
                    "Consulenze e curatele", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST05", _
                    "Piani economici", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST06", _
                    "Progettazione preliminare", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST07", _
                    "Progettazione definitiva", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST08", _
                    "Progettazione esecutiva", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST09", _
                    "Pianificazione programmazione", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST10", _
                    "Esecuzione dei lavori", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST11", _
                    "Monitoraggi", 2, _
                        "Prestazioni", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_PREST12", _
                    "Verifiche e collaudi", 2, _
                        "Prestazioni", False)

                ' The expense, contribution, VAT and withholding tail matches the GAR_ list: code
                ' 2 for documented expenses, code 3 for the rest.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "GIU_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
            ' Both OPE_PUBBLICO and PROGETTO arrive here as PROGETTO because of the rewrite above.
            ' Instead of service arguments, the PRO_ list holds class and category, partial and
            ' supplementary rates, and surcharge arguments.
            Case "PROGETTO", "OPE_PUBBLICO"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Onorario a percentuale" & " in base al DM 4.4.2001"
                End With

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                        "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                        "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_IMPORTO_DELLE_OPERE", _
                    "Importo opere", 2, _
                        "Importo delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_IMPORTO_PARZIALE", _
                    "Importo parziale", 2, _
                        "Importo parziale delle opere/Stato di avanzamento", False)


                ' Class and category come right after the two amounts; the same order is used by
                ' PRI_ and SIC_.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_CLASSE_E_CATEGORIA", _
                    "Classe e categoria", 2, _
                    "Classe e categoria delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_ALIQUOTE_PARZIALI", _
                    "Prestaz. parziali", 2, _
                          "Prestazioni parziali", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_ALIQUOTE_INTEGRATIVE", _
                    "Prestaz. integrative", 2, _
                          "Prestazioni integrative", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_ART_17", _
                    "Magg.DL impegnativa", 2, _
                        "Maggiorazioni DL impegnativa", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_ART_21", _
                    "Magg.art 21", 2, _
                        "Maggiorazioni art. 21", False)

                ' From here on, the surcharge, urgency and percentage-expense arguments use code
                ' 3. Documented expenses return to code 2, and the four closing arguments use code
                ' 3 again.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_STRALCIO", _
                    "Magg.prog. stralcio", 3, _
                    "Maggiorazioni progetto stralcio", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_SOSPENSIONE_INCARICO", _
                    "Magg.sosp. incarico", 3, _
                     "Maggiorazioni sospensione incarico", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_URGENZA", _
                    "Diritti urgenza", 3, _
                    "Diritti d'urgenza", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_SPESE_DM2001", _
                    "Spese a %", 3, _
                    "Spese a percentuale", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRO_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
            ' PRI_ and OPE_PRIVATI follow the PRO_ list with two differences. An incarico-parziale
            ' surcharge (code 3) replaces the supplementary rates. An L143/1949 percentage-expense
            ' argument with code 2 replaces the DM 4.4.2001 one with code 3.
            Case "PRIVATI", "OPE_PRIVATI"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Onorario a percentuale" & " in base alla Legge 143/1949"
                End With

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                        "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                        "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_IMPORTO_DELLE_OPERE", _
                    "Importo opere", 2, _
                        "Importo delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_IMPORTO_PARZIALE", _
                    "Importo parziale", 2, _
                        "Importo parziale delle opere/Stato di avanzamento", False)


                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_CLASSE_E_CATEGORIA", _
                    "Classe e categoria", 2, _
                    "Classe e categoria delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_ALIQUOTE_PARZIALI", _
                    "Prestaz. parziali", 2, _
                          "Prestazioni parziali", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_INCARICO_PARZIALE", _
                    "Magg.incarico parziale", 3, _
                          "Maggiorazione per incarico parziale", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_ART_17", _
                    "Magg.DL impegnativa", 2, _
                        "Maggiorazioni DL impegnativa", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_ART_21", _
                    "Magg.art 21", 2, _
                        "Maggiorazioni art. 21", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_STRALCIO", _
                    "Magg.prog. stralcio", 3, _
                    "Maggiorazioni progetto stralcio", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_SOSPENSIONE_INCARICO", _
                    "Magg.sosp. incarico", 3, _
                     "Maggiorazioni sospensione incarico", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_URGENZA", _
                    "Diritti urgenza", 3, _
                    "Diritti d'urgenza", False)

                ' Unlike PRO_SPESE_DM2001, this percentage-expense argument is created with code
                ' 2.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_SPESE_L143", _
                    "Spese a % L143/49", 2, _
                        "Spese a % in base alla Legge 143/1949", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "PRI_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
            ' MIS_ and OPE_MISURA add a works-type argument and choose the percentage-expense
            ' argument from the tariff sub-version. This list creates INARCASSA before the 4%
            ' contribution, the reverse of every other list.
            Case "MISURA", "OPE_MISURA"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Misura e contabilità dei lavori"
                End With

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                        "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                        "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_IMPORTO_DELLE_OPERE", _
                    "Importo opere", 2, _
                        "Importo delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_IMPORTO_PARZIALE", _
                    "Importo parziale", 2, _
                        "Importo parziale delle opere / Stato di avanzamento", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_TIPO_OPERE", _
                    "Tipo opere", 2, _
                        "Tipologia delle opere:", False)

                ' The vuoto flag of MIS_TIPO_OPERE is cleared by looking the key up in the
                ' argomenti of the parcel at position i + 1 of modCOMPENSI.Lavoro, not of d.
                modCOMPENSI.Lavoro.parcelle.Item(i + 1). _
                    argomenti("MIS_TIPO_OPERE").vuoto = False

                ' Sub-versions 2 and 3 get the DM 4.4.2001 expense argument with code 3. Any other
                ' value, such as 0 or 1, gets the L143/1949 one with code 2. Either way a MIS
                ' parcel holds exactly one of the two keys.
                Select Case modTARIFA.sotto_versione
                    Case 2, 3
                        Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                            "MIS_SPESE_DM2001", _
                            "Spese a % DM2001", 3, _
                            "Spese a % in base al DM 4.4.2001", False)
                    Case Else
                        Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                            "MIS_SPESE_L143", _
                            "Spese a % L143/49", 2, _
                            "Spese a % in base alla Legge 143/1949", False)
                End Select

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                ' Here INARCASSA is created before MIS_4, so anything that walks the arguments in
                ' creation order sees these two swapped compared with the other kinds.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale INARCASSA 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_IVA", _
                    "IVA", 3, _
                    "IVA", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "MIS_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto al 20%", False)
            ' The safety-coordination branch uses the SIC_ prefix. After the amounts and the class
            ' it lists phases, increments and surcharges, then the DM 4.4.2001 expense argument
            ' with code 3.
            Case "494", "OPE_494"

                With d.parcelle.Item(i + 1)
                    .descrizione = "Responsabile e " & _
                                    "coordinatori in materia di sicurezza cantieri"
                End With

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                        "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                        "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_IMPORTO_DELLE_OPERE", _
                    "Importo opere", 2, _
                        "Importo delle opere", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_IMPORTO_PARZIALE", _
                    "Importo parziale", 2, _
                        "Importo parziale delle opere/Stato di avanzamento", False)


                ' Class and category follow the two amounts, as in the PRO_ and PRI_ lists.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_CLASSE_E_CATEGORIA", _
                    "Classe e categoria", 2, _
                        "Classe e categoria delle opere", False)

                ' Phases, increments and surcharges each get a single argument with code 2.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_FASI", _
                    "Elenco prestaz.", 2, _
                        "Elenco prestazioni sicurezza cantieri", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_INCREMENTI", _
                    "Incrementi", 2, _
                        "Incrementi sicurezza cantieri", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_MAGGIORAZIONI", _
                    "Maggiorazioni", 2, _
                        "Maggiorazioni sicurezza cantieri", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_SPESE_DM2001", _
                    "Spese a % DM2001", 3, _
                    "Spese a % in base al DM 4.4.2001", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "SIC_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
            ' CTU_ and OPE_CTU replace the total and partial works amounts with one reference
            ' amount, that of the asset or dispute, and add an argument for the type of appraisal.
            Case "CTU", "OPE_CTU"
                With d.parcelle.Item(i + 1)
                    .descrizione = "Perizie o consulenze tecniche giudiziarie"
                End With

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_OGGETTO", _
                    "Oggetto prestaz.", 2, _
                        "Oggetto della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_RIFERIMENTI", _
                    "Descr. prestaz.", 2, _
                        "Descrizione della prestazione", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_IMPORTO_RIF", _
                    "Importo di riferimento", 2, _
                        "Importo del bene o della controversia", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_TIPO_PREST", _
                    "Tipo perizia", 2, _
                        "Tipo della perizia o consulenza tecnica", False)

                ' As in the MIS branch, the vuoto flag is cleared on CTU_TIPO_PREST, found by key
                ' in the parcel at position i + 1 of modCOMPENSI.Lavoro.
                modCOMPENSI.Lavoro.parcelle.Item(i + 1). _
                    argomenti("CTU_TIPO_PREST").vuoto = False

                ' CTU always uses the DM 4.4.2001 expense argument with code 3; it has no
                ' sub-version switch like MIS.
                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_SPESE_DM2001", _
                    "Spese a % DM2001", 3, _
                    "Spese a % in base al DM 4.4.2001", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_SPESE_DOC", _
                    "Spese document.", 2, _
                    "Spese documentate", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_4", _
                    "Contrib. 4% DL 295/96", 3, _
                    "Contributo previdenziale al 4% DL 295/96", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_INARCASSA", _
                    "INARCASSA", 3, _
                    "Contributo previdenziale Inarcassa 4%", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_IVA", _
                    "IVA", 3, _
                    "Iva", False)

                Call T_Crea_argomento(d.parcelle.Item(i + 1), _
                    "CTU_RITENUTA", _
                    "Ritenuta d'acconto", 3, _
                    "Ritenuta d'acconto", False)
        End Select

        ' Add always appends, so Count is the new parcel's 1-based index, and that parcel becomes
        ' the active one. For example, two existing parcels give 3. After R000, clearing and then
        ' appending gives 1.
        d.parcella_attiva = d.parcelle.Count

        ' This drops only the local reference; the parcel stays reachable through d.parcelle,
        ' where it was added above.
        obja_parametri = Nothing
    End Sub

End Module
