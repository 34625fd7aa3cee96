' Turns the data gathered in ww into a set of fee sheets in Lavoro by driving Esegui_macro with
' "crea parcella" and "inserisci argomento" commands. When ww.singolo is False it creates, in
' order, a general coordination sheet, a main-project sheet carrying whatever share of the works
' amount the other items leave over, an optional measurement and accounting sheet, and one sheet
' per further item in ww.parcelle. A safety-coordination sheet follows whenever any F494 phase is
' set, and the summary is shown last. For each sheet the code fills fields on Lavoro.parcelle,
' addressed through parcella_attiva after the create call, and then inserts the matching argument.
' The phases in ww.fasi decide which partial rates each sheet gets, while integrative rates are
' copied from the matching ww sheet.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Module modCOMPENSI

    ''' <summary>
    ''' Takes no arguments and returns nothing: it reads ww and the module-level sotto_versione,
    ''' writes to Lavoro, and writes one spending percentage back into ww.
    ''' </summary>
    Sub Crea_Pro_Int()
        ' link_progeaz is reset before each sheet and set True whenever an integrative rate is
        ' copied, so PRO_ALIQUOTE_INTEGRATIVE is inserted only for sheets that got at least one;
        ' Ipc holds first an amount and then a percentage.
        Dim link_progeaz As Boolean, Ipc As Double, I As Integer


        'proez in pratiche
        link_progeaz = False
        ' When ww.singolo is True this whole block is skipped and only the safety sheet, if any
        ' F494 phase is set, and the summary are produced.
        If ww.singolo = False Then
            ' Copied first because the main-project and percentage-based sheets below compute
            ' their amounts from Lavoro.eImporto_delle_opere.
            Lavoro.eImporto_delle_opere = ww.eImporto_delle_opere
            Call Esegui_macro("inserisci argomento ""OPE_OGGETTO"" auto")
            Call Esegui_macro("crea parcella ""OPE_PUBBLICO"" ")
            ' The coordination sheet is written through fixed index 2 rather than parcella_attiva,
            ' so the first sheet created here is expected at that index; the safety sheet later
            ' reads its Classe_categoria from the same index.
            Lavoro.parcelle(2).oggetto = "IDEAZIONE E COORDINAMENTO GENERALE"
            Lavoro.parcelle(2).coordinamento = True
            ' proint is set to True on every sheet this procedure creates.
            Lavoro.parcelle(Lavoro.parcella_attiva).proint = True

            Call Esegui_macro("inserisci argomento ""PRO_OGGETTO"" auto")
            ' The coordination sheet covers the full works amount: linked at 100 percent and given
            ' the same total as the job.
            Lavoro.parcelle(2).Percentuale_Importo_Linkato = 100
            Lavoro.parcelle(2).eImporto_delle_opere = ww.eImporto_delle_opere
            ' The amount argument is flagged as not empty before it is inserted; the partial-rate
            ' argument gets the same flag inside the phase 1 and phase 2 branches.
            Lavoro.parcelle(2).argomenti("PRO_IMPORTO_DELLE_OPERE").vuoto = False

            Call Esegui_macro("inserisci argomento ""PRO_IMPORTO_DELLE_OPERE"" auto")

            ' Both the coordination and the main-project sheets take the principal category of
            ' ww.parcelle(1); each extra sheet uses its own item's category.
            Lavoro.parcelle(2).Classe_categoria = ww.parcelle(1).Classe_categoria_principale
            Lavoro.parcelle(2).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
            Lavoro.parcelle(2).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria

            Call Esegui_macro("inserisci argomento ""PRO_CLASSE_E_CATEGORIA"" auto")

            ' Phase 1 gives this sheet partial rates A and B and copies the integrative rates M,
            ' N, O2, O3 and O5 from ww.parcelle(1) when they equal 1.
            If ww.fasi(1) Then
                Lavoro.parcelle(2).Parz_A = 1
                Lavoro.parcelle(2).Parz_B = 1
                Lavoro.parcelle(2).argomenti("PRO_ALIQUOTE_PARZIALI").vuoto = False
                If ww.parcelle(1).Inte_M = 1 Then
                    Lavoro.parcelle(2).Inte_M = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_N = 1 Then
                    Lavoro.parcelle(2).Inte_N = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_O2 = 1 Then
                    Lavoro.parcelle(2).Inte_O2 = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_O3 = 1 Then
                    Lavoro.parcelle(2).Inte_O3 = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_O5 = 1 Then
                    Lavoro.parcelle(2).Inte_O5 = 1
                    link_progeaz = True
                End If
            End If
            ' Phase 2 adds partial rate C and the integrative rates P, Q, R2 and R3; D and E of
            ' that phase go to the main-project sheet instead.
            If ww.fasi(2) Then
                Lavoro.parcelle(2).Parz_C = 1
                Lavoro.parcelle(2).argomenti("PRO_ALIQUOTE_PARZIALI").vuoto = False
                If ww.parcelle(1).Inte_P = 1 Then
                    Lavoro.parcelle(2).Inte_P = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_Q = 1 Then
                    Lavoro.parcelle(2).Inte_Q = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_R2 = 1 Then
                    Lavoro.parcelle(2).Inte_R2 = 1
                    link_progeaz = True
                End If

                If ww.parcelle(1).Inte_R3 = 1 Then
                    Lavoro.parcelle(2).Inte_R3 = 1
                    link_progeaz = True
                End If

            End If

            If ww.fasi(3) Then
                Lavoro.parcelle(2).Parz_F = 1
                Lavoro.parcelle(2).Parz_G = 1

            End If
            ' On this sheet the integrative argument is inserted before the partial rates; the
            ' main and extra sheets insert it after them.
            If link_progeaz Then
                Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_INTEGRATIVE"" auto")
            End If
            Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_PARZIALI"" auto")
            Call Esegui_macro("inserisci argomento ""PRO_SPESE_DM2001"" auto")
            Call Esegui_macro("inserisci argomento ""PRO_INARCASSA"" auto")
            Call Esegui_macro("inserisci argomento ""PRO_IVA"" ")

            Ipc = ww.eImporto_delle_opere

            ' Ipc starts as the full amount and loses each extra item's linked share, items 2 to
            ' num_parcelle - 1; this loop uses Percentuale_Importo_Linkato for every item,
            ' whatever its in_percentuale flag.
            For I = 2 To ww.num_parcelle - 1
                Ipc = Ipc - ((ww.eImporto_delle_opere * ww.parcelle(I).percentuale_importo_linkato) / 100)
            Next I
            ' The remainder becomes a percentage of the total: with 1,000,000 and items at 20 and
            ' 30 percent, Ipc goes 1,000,000 - 200,000 - 300,000 = 500,000, then 50. With no extra
            ' items it stays 100; a zero total gives 0/0, which in Double arithmetic yields NaN,
            ' not an error.
            Ipc = (Ipc / ww.eImporto_delle_opere) * 100
            ' ********************************************
            'inseririmento linkati progetto
            '*********************************************

            link_progeaz = False
            ' Main-project sheet: it takes the object text of ww.parcelle(1) and the residual
            ' percentage just computed.
            Call Esegui_macro("crea parcella ""OPE_PUBBLICO"" ")
            Lavoro.parcelle(Lavoro.parcella_attiva).oggetto = ww.parcelle(1).oggetto
            Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
            Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
            Call Esegui_macro("inserisci argomento ""PRO_OGGETTO"" auto")
            Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = Ipc
            ' The amount is rebuilt from that percentage and passed through Euro; in the example
            ' above, 50 * 1,000,000 / 100 gives 500,000.
            Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = Euro(((Ipc * Lavoro.eImporto_delle_opere) / 100))
            Call Esegui_macro("inserisci argomento ""PRO_IMPORTO_DELLE_OPERE"" auto")
            Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = ww.parcelle(1).Classe_categoria_principale
            Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
            Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria
            Call Esegui_macro("inserisci argomento ""PRO_CLASSE_E_CATEGORIA"" auto")
            If ww.fasi(2) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_D = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E = 1
            End If
            If ww.fasi(3) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_H = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I = 1
                If ww.parcelle(1).Inte_S = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_S = 1
                    link_progeaz = True
                End If

            End If
            If ww.fasi(4) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L1 = 1
                If ww.parcelle(1).Inte_L2 = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L2 = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_L3 = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L3 = 1
                    link_progeaz = True
                End If
                ' The three L4 flags share Inte_L4 and differ only in num_direttori_operativi;
                ' they are tested in the order 1, 2, 5, so when several are set the last one wins,
                ' e.g. L4_1 and L4_5 together give 5.
                If ww.parcelle(1).Inte_L4_1 = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 1
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_L4_2 = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 2
                    link_progeaz = True
                End If
                If ww.parcelle(1).Inte_L4_5 = 1 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 5
                    link_progeaz = True
                End If

            End If
            Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_PARZIALI"" auto")
            If link_progeaz Then
                Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_INTEGRATIVE"" auto")

            End If
            Call Esegui_macro("inserisci argomento ""PRO_SPESE_DM2001"" auto")
            Call Esegui_macro("inserisci argomento ""PRO_INARCASSA"" auto")
            Call Esegui_macro("inserisci argomento ""PRO_IVA"" ")

            ' Copies the spending percentage of the active Lavoro sheet into ww.parcelle, using
            ' the same index for both collections.
            ww.parcelle(Lavoro.parcella_attiva).percentuale_spese_DM2001 = Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_DM2001

            ' Phase 5 adds a measurement and accounting sheet linked at 100 percent of the amount.
            If ww.fasi(5) Then
                Call Esegui_macro("crea parcella ""OPE_MISURA"" ")
                Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = "MISURA E CONTABILITA'"
                Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
                Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
                Call Esegui_macro("inserisci argomento ""MIS_OGGETTO"" auto")
                ' Only the link percentage is set before the amount argument is inserted; unlike
                ' the PRO sheets, no amount is assigned to this sheet here.
                Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 100
                Call Esegui_macro("inserisci argomento ""MIS_IMPORTO_DELLE_OPERE"" auto")
                Lavoro.parcelle(Lavoro.parcella_attiva).Tipo_di_intervento = Tipo_art_sopra_soglia.softw
                ' Classe_diversa_da_1a is 0 only when the principal category description starts
                ' with the two characters I/, e.g. a description starting with I/a gives 0; any
                ' other start gives 1.
                If VB.Left(ww.parcelle(1).Descrizione_Classe_categoria_principale, 2) = "I/" Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = 0
                Else
                    Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = 1
                End If
                Call Esegui_macro("inserisci argomento ""MIS_TIPO_OPERE"" auto")
                ' For sotto_versione 2 or 3 the DM2001 spending argument is inserted without the
                ' auto suffix; any other value sets a fixed 30 percent under L143 and inserts that
                ' argument with auto.
                Select Case sotto_versione
                    Case 2, 3
                        Call Esegui_macro("inserisci argomento ""MIS_SPESE_DM2001"" ")
                    Case Else
                        Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = 30
                        Call Esegui_macro("inserisci argomento ""MIS_SPESE_L143"" auto")
                End Select
                Call Esegui_macro("inserisci argomento ""MIS_INARCASSA"" ")
                Call Esegui_macro("inserisci argomento ""MIS_IVA"" ")

            End If

            ' One sheet per extra item, indices 2 to num_parcelle - 1 of ww.parcelle; when
            ' num_parcelle is 2 or less the loop body never runs.
            For I = 2 To ww.num_parcelle - 1
                link_progeaz = False
                Call Esegui_macro("crea parcella ""OPE_PUBBLICO"" ")
                Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = ww.parcelle(I).Oggetto
                Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
                Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
                Call Esegui_macro("inserisci argomento ""PRO_OGGETTO"" auto ")
                ' An item in percentage form gets its amount as its share of the job total, e.g.
                ' 20 percent of 1,000,000 gives 200,000; otherwise its own amount is copied
                ' unchanged and Percentuale_Importo_Linkato is left as is.
                If ww.parcelle(I).in_percentuale Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = ww.parcelle(I).Percentuale_Importo_Linkato
                    Ipc = ww.parcelle(I).Percentuale_Importo_Linkato
                    Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = Euro(((Ipc * Lavoro.eImporto_delle_opere) / 100))
                Else
                    Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = ww.parcelle(I).eImporto_delle_opere
                End If
                Call Esegui_macro("inserisci argomento ""PRO_IMPORTO_DELLE_OPERE"" auto")
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = ww.parcelle(I).Classe_categoria_principale
                Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(I).Descrizione_Classe_categoria_principale
                Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(I).Indice_descrizione_classe_categoria
                Call Esegui_macro("inserisci argomento ""PRO_CLASSE_E_CATEGORIA"" auto")
                ' Extra sheets receive every partial rate of each enabled phase, instead of
                ' splitting them as the coordination and main sheets do; phase 1 copies only O1
                ' and O4 here.
                If ww.fasi(1) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_A = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_B = 1
                    If ww.parcelle(I).Inte_O1 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O1 = 1
                        link_progeaz = True
                    End If
                    If ww.parcelle(I).Inte_O4 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O4 = 1
                        link_progeaz = True
                    End If
                End If
                If ww.fasi(2) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_C = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_D = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E = 1
                    ' R1 and R4 are tested for any nonzero value, which Option Strict Off allows,
                    ' while the other rates must equal exactly 1 to be copied.
                    If ww.parcelle(I).Inte_R1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R1 = 1
                        link_progeaz = True
                    End If
                    If ww.parcelle(I).Inte_R4 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R4 = 1
                        link_progeaz = True
                    End If
                End If
                If ww.fasi(3) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_F = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_H = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I = 1
                    If ww.parcelle(I).Inte_S = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_S = 1
                        link_progeaz = True
                    End If
                End If
                If ww.fasi(4) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L1 = 1
                    If ww.parcelle(I).Inte_L2 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L2 = 1
                        link_progeaz = True
                    End If
                    If ww.parcelle(I).Inte_L3 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L3 = 1
                        link_progeaz = True
                    End If
                    ' Same ordering as on the main sheet: when more than one L4 flag is set, the
                    ' last match fixes num_direttori_operativi.
                    If ww.parcelle(I).Inte_L4_1 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 1
                        link_progeaz = True
                    End If
                    If ww.parcelle(I).Inte_L4_2 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 2
                        link_progeaz = True
                    End If
                    If ww.parcelle(I).Inte_L4_5 = 1 Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4 = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 5
                        link_progeaz = True
                    End If
                End If
                Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_PARZIALI"" auto")
                If link_progeaz Then
                    Call Esegui_macro("inserisci argomento ""PRO_ALIQUOTE_INTEGRATIVE"" auto")
                End If
                Call Esegui_macro("inserisci argomento ""PRO_SPESE_DM2001"" auto")
                Call Esegui_macro("inserisci argomento ""PRO_INARCASSA"" auto")
                Call Esegui_macro("inserisci argomento ""PRO_IVA"" ")
            Next I

        Else
        End If
        ' Runs whatever the value of ww.singolo, as soon as at least one of the five F494 phases
        ' is set.
        If ww.F494(1) Or ww.F494(2) Or ww.F494(3) Or ww.F494(4) Or ww.F494(5) Then
            Call Esegui_macro("crea parcella ""OPE_494"" ")
            Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = "COORDINAMENTO SICUREZZA NEI CANTIERI"
            Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
            Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
            Call Esegui_macro("inserisci argomento ""SIC_OGGETTO"" auto ")
            ' As with the measurement sheet, only the 100 percent link is set before the amount
            ' argument is inserted.
            Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 100
            Call Esegui_macro("inserisci argomento ""SIC_IMPORTO_DELLE_OPERE"" auto ")
            ' Classe_categoria comes from Lavoro.parcelle(2); description and index are copied
            ' from ww.parcelle(1) only when the class lies between 1 and 26, otherwise they keep
            ' the values the new sheet already had.
            Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = Lavoro.parcelle(2).Classe_categoria
            If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria > 0 And _
               Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria <= 26 Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
                Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria
            End If

            Call Esegui_macro("inserisci argomento ""SIC_CLASSE_E_CATEGORIA"" auto ")

            ' Each Fasi_n is cleared and then set to 1 only when the matching F494 entry is True,
            ' so the five flags mirror F494(1) to F494(5) exactly.
            Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_1 = 0
            If ww.F494(1) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_1 = 1

            End If
            Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_2 = 0
            If ww.F494(2) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_2 = 1

            End If
            Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_3 = 0
            If ww.F494(3) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_3 = 1

            End If
            Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_4 = 0
            If ww.F494(4) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_4 = 1

            End If
            Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_5 = 0
            If ww.F494(5) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_5 = 1

            End If

            Call Esegui_macro("inserisci argomento ""SIC_FASI"" auto ")
            Call Esegui_macro("inserisci argomento ""SIC_SPESE_DM2001"" auto ")
            Call Esegui_macro("inserisci argomento ""SIC_INARCASSA"" auto ")
            Call Esegui_macro("inserisci argomento ""SIC_IVA"" auto ")

            ' The safety sheet is shown only when it was created in this call.
            Call Esegui_macro("mostra parcella attiva")
        End If


        ' Shown after every sheet has been built, on every call, even when no sheet was created.
        Call Esegui_macro("mostra riepilogo")

    End Sub

End Module
