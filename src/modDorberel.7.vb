' Fills a list-style control with a fixed catalogue of 66 entries. Each entry is a
' three-character, right-aligned group number followed by a description, and several descriptions
' share one number.
Partial Module modDorberel

    ''' <summary>
    ''' The parameter has no type, so it is Object and every Items call is resolved at run time. Any
    ''' argument that exposes Items.Clear and Items.Add works, and one that lacks them raises a
    ''' run-time error at the first call.
    ''' </summary>
    Public Sub Carica_Z1_in_combo(ByVal dove)
        '23 - 01 - 2008 POSSIBILE MODIFICA nomi Z1

        dove.Items.Clear()
        ' Entries that share a leading number, such as these three with group 1, are separate
        ' items. Code that identifies a selection by text needs the whole string, because the
        ' first three characters alone cannot tell them apart.
        dove.Items.Add("  1 INSEDIAMENTI PRODUTTIVI PER L'AGRICOLTURA")
        dove.Items.Add("  1 INSEDIAMENTI PRODUTTIVI PER L'INDUSTRIA")
        dove.Items.Add("  1 INSEDIAMENTI PRODUTTIVI PER L'ARTIGIANATO")

        dove.items.add("  1 DEPOSITI")
        dove.items.add("  2 INDUSTRIA ALBERGHIERA")
        dove.items.add("  2 TURISMO")
        dove.items.add("  2 COMMERCIO")
        dove.items.add("  2 SERVIZI PER LA MOBILITA'")
        dove.items.add("  3 RESIDENZA")
        dove.items.add("  4 SANITA'")
        dove.items.add("  4 ISTRUZIONE")
        dove.items.add("  4 RICERCA")
        dove.items.add("  5 CULTURA")
        dove.items.add("  5 VITA SOCIALE")
        dove.items.add("  5 SPORT")
        dove.items.add("  5 CULTO")
        dove.items.add("  6 SEDI AMMINISTRATIVE")
        dove.items.add("  6 SEDI GIUDIZIARIE")
        dove.items.add("  6 SEDI FORZE DELL'ORDINE")
        dove.items.add("  7 ARREDI")
        dove.items.add("  7 FORNITURE")
        dove.items.add("  7 AREE ESTERNE PERTINENZIALI ALLESTITE")
        dove.items.add("  8 EDIFICI DI RILEVANTE INTERESSE STORICO")
        dove.items.add("  8 EDIFICI DI RILEVANTE INTERESSE ARTISTICO")
        dove.items.add("  8 EDIFICI DI RILEVANTE INTERESSE MONUMENTALE")
        '  9 OPERE INFRASTRUTTURALI
        dove.items.add("  9 STRUTTURE")
        dove.items.add("  9 OP.INFRASTRUTTURALI PUNTUALI")
        ' From group 10 on, the padding drops to one space so the number field stays three
        ' characters wide: ' 10' against '  9'. Taking the first three characters and trimming
        ' gives the number, and since a space sorts before a digit, text order matches numeric
        ' order.
        dove.items.add(" 10 STRUTTURE ANTISISMICHE")
        dove.items.add(" 10 OP.INFRASTRUTTURALI PUNTUALI ANTISISMICHE")
        dove.items.add(" 11 STRUTTURE SPECIALI")
        dove.items.add(" 12 IMP.MECCANICI A FLUIDO")
        dove.items.add(" 13 IMP.ELETTRICI E SPECIALI")
        dove.items.add(" 13 SINGOLE APP.ELETTRICHE PER LABORATORI")
        dove.items.add(" 13 IMP.ELETTRICI PILOTA")
        dove.items.add(" 14 IMP.INDUSTRIALI SEMPLICI")
        dove.items.add(" 14 IMP.DI DEPURAZIONE SEMPLICI")
        dove.items.add(" 14 DISCARICHE INERTI")
        dove.items.add(" 15 IMP.INDUSTRIALI COMPLESSI")
        dove.items.add(" 15 IMP.DI DEPURAZIONE COMPLESSI")
        dove.items.add(" 15 DISCARICHE CON TRATTAMENTI")
        dove.items.add(" 15 TERMOVALORIZZATORI")
        dove.items.add(" 16 OP.ELETTRICHE PER RETI ENERGIA E SEGNALI")
        dove.items.add(" 16 LABORATORI SEMPLICI")
        dove.items.add(" 17 IMP.PRODUZIONE ENERGIA")
        dove.items.add(" 17 LABORATORI COMPLESSI")
        dove.items.add(" 18 MANUTENZIONE VIABILITA'")
        dove.items.add(" 19 VIABILITA' ORDINARIA")
        dove.items.add(" 20 NAVIGAZIONE INTERNA")
        dove.items.add(" 21 VIABILITA' SPECIALE")
        dove.items.add(" 22 BONIFICA IDRAULICA E DERIVAZIONI")
        dove.items.add(" 23 ACQUEDOTTI E FOGNATURE")
        dove.items.add(" 24 SISTEMI INFORMATIVI")
        dove.items.add(" 25 SISTEMI E RETI DI TELECOMUNICAZIONE")
        dove.items.add(" 26 SISTEMI ELETTRONICI E AUTOMAZIONE")
        dove.items.add(" 27 SISTEMAZIONE NATURALISTICA E PAESAGGISTICA")
        dove.items.add(" 28 PROGETTAZIONE DEL VERDE")
        dove.items.add(" 28 OPERE PER ATT.RICREATIVA O SPORTIVA")
        dove.items.add(" 29 RECUPERO E RIQUALIFICAZIONE AMBIENTALE")
        dove.items.add(" 30 CAVE E TORBIERE")
        dove.items.add(" 31 FILIERA FORESTALE")
        dove.items.add(" 32 MIGLIORAMENTO FONDIARIO, AGRARIO E RURALE")
        dove.items.add(" 32 PIANIFICAZIONE ALIMENTARE")
        dove.items.add(" 33 FILIERA AGROALIMENTARE E ZOOTECNICA")
        dove.items.add(" 33 CONTROLLO E VIGILANZA ALIMENTARE")
        dove.items.add(" 34 FILIERA NATURALISTICA E FAUNISTICA")
        ' Group 35 is the last and highest number. A new entry keeps the list ascending only if it
        ' goes in at the position matching its group number.
        dove.items.add(" 35 PIANIFICAZIONE URBANISTICA")
    End Sub

End Module
