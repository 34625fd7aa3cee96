' Builds a set of fee parcels ("parcelle") for private-client works from the settings held in ww.
' Each parcel is made by creating it through Esegui_macro, filling fields of the new Lavoro
' parcel, and then inserting its arguments with more macro calls. When ww.singolo is false, it
' produces a coordination parcel, a main parcel for the share of the works not given to other ww
' parcels, an optional measurement parcel, and one parcel per remaining ww parcel. A
' safety-coordination parcel follows when any of the five ww.F494 flags is set, and the summary is
' shown last. Lavoro and ww are shared state, read and written throughout, and field values are
' assigned before the macro that inserts the matching argument.
Imports BELLANIX.modTARIFA

Partial Module modCOMPENSI






    ''' <summary>
    ''' Expects ww.parcelle(1) to describe the main work and ww.parcelle(2) to ww.num_parcelle-1 the
    ''' other works; the phases selected in ww.fasi(1..5) decide which partial rates (Parz_*) are
    ''' switched on in each parcel.
    ''' </summary>
    Public Sub Crea_Pro_Int_privati()

        Dim i As Integer
        Dim importo As Double

            ' Everything up to the matching Else runs only for multi-work setups; the Else branch
            ' is empty, so a single setup goes straight to the safety block.
            If Not ww.singolo Then
                Lavoro.eImporto_delle_opere = ww.eImporto_delle_opere

                Esegui_macro("inserisci argomento ""OPE_OGGETTO"" auto")
                ' The parcel created here is addressed directly as Lavoro.parcelle(2) in the
                ' following lines, and the safety parcel later copies its class and category, so
                ' it has to be the second parcel in Lavoro.
                Esegui_macro("crea parcella ""OPE_PRIVATI"" ")
                'ALTRE PRESTAZIONI DI INGEGNERIA                                'OPE_OGGETTO
                Lavoro.parcelle(2).Oggetto = "IDEAZIONE E COORDINAMENTO GENERALE"   'OPE_OGGETTO
                Lavoro.parcelle(2).coordinamento = True                        'OPE_OGGETTO
                Lavoro.parcelle(2).proint = True                               'OPE_OGGETTO
                Esegui_macro("inserisci argomento ""PRI_OGGETTO"" auto")
                ' The coordination parcel is linked to the full works total (100 %), so its amount
                ' equals ww.eImporto_delle_opere.
                Lavoro.parcelle(2).Percentuale_Importo_Linkato = 100
                Lavoro.parcelle(2).eImporto_delle_opere = ww.eImporto_delle_opere
                ' The empty flag of the amount argument is cleared before the insert macro runs
                ' for it.
                Lavoro.parcelle(2).argomenti("PRI_IMPORTO_DELLE_OPERE").vuoto = False
                Esegui_macro("inserisci argomento ""PRI_IMPORTO_DELLE_OPERE"" auto")

                Lavoro.parcelle(2).Classe_categoria = ww.parcelle(1).Classe_categoria_principale
                Lavoro.parcelle(2).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
                Lavoro.parcelle(2).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria
                Esegui_macro("inserisci argomento ""PRI_CLASSE_E_CATEGORIA"" auto")

                ' Phases 1 and 2 enable the early partial rates A, B and C and clear the empty
                ' flag of the partial-rates argument; phase 3 adds only D here, while its E and F
                ' rates go to the main parcel below.
                If ww.fasi(1) Then
                    Lavoro.parcelle(2).Parz_A = 1
                    Lavoro.parcelle(2).Parz_B = 1
                    Lavoro.parcelle(2).argomenti("PRI_ALIQUOTE_PARZIALI").vuoto = False
                End If
                If ww.fasi(2) Then
                    Lavoro.parcelle(2).Parz_C = 1
                    Lavoro.parcelle(2).argomenti("PRI_ALIQUOTE_PARZIALI").vuoto = False
                End If
                If ww.fasi(3) Then
                    Lavoro.parcelle(2).Parz_D = 1
                End If

                Esegui_macro("inserisci argomento ""PRI_ALIQUOTE_PARZIALI"" auto")
                Lavoro.parcelle(2).percentuale_spese_L143 = ww.parcelle(1).percentuale_spese_L143
                Esegui_macro("inserisci argomento ""PRI_SPESE_L143"" auto")
                Esegui_macro("inserisci argomento ""PRI_INARCASSA"" auto")
                Esegui_macro("inserisci argomento ""PRI_IVA"" ")
                ' Works out the share of the total left for the main parcel by subtracting every
                ' other parcel's linked percentage of the total; e.g. a total of 200000 with
                ' parcels at 25 % and 15 % leaves 200000 − 50000 − 30000 = 120000.
                importo = ww.eImporto_delle_opere
                For i = 2 To ww.num_parcelle - 1
                    importo = importo - ww.eImporto_delle_opere * ww.parcelle(i).percentuale_importo_linkato / 100
                Next i
                ' Turns the remaining amount back into a percentage of the total: 120000 / 200000
                ' × 100 = 60.
                importo = (importo / ww.eImporto_delle_opere) * 100

                ' From here on parcella_attiva identifies the newly created main parcel, which
                ' takes its subject, class and spending rate from ww.parcelle(1).
                Esegui_macro("crea parcella ""OPE_PRIVATI"" ")

                Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = ww.parcelle(1).Oggetto
                Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
                Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
                Esegui_macro("inserisci argomento ""PRI_OGGETTO"" auto")
                Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = importo
                ' The amount is recomputed from the percentage and passed through Euro; with 60 %
                ' of 200000 this gives 120000.
                Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = Euro(importo * Lavoro.eImporto_delle_opere / 100D)
                Esegui_macro("inserisci argomento ""PRI_IMPORTO_DELLE_OPERE"" auto")
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = ww.parcelle(1).Classe_categoria_principale
                Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
                Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria
                Esegui_macro("inserisci argomento ""PRI_CLASSE_E_CATEGORIA"" auto")


                ' The main parcel carries only the later-phase rates E, F (phase 3) and G2, I, L
                ' (phase 4); rates A to D were set on the coordination parcel.
                If ww.fasi(3) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_F = 1
                End If
                If ww.fasi(4) Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G2 = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I = 1
                    Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L = 1
                End If
                Esegui_macro("inserisci argomento ""PRI_ALIQUOTE_PARZIALI"" auto")
                Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = ww.parcelle(1).percentuale_spese_L143
                Esegui_macro("inserisci argomento ""PRI_SPESE_L143"" auto")
                Esegui_macro("inserisci argomento ""PRI_INARCASSA"" auto")
                Esegui_macro("inserisci argomento ""PRI_IVA"" ")
                ' Copies the DM2001 spending percentage of the new parcel back into ww at the same
                ' index, so ww and Lavoro hold the same value for that parcel.
                ww.parcelle(Lavoro.parcella_attiva).percentuale_spese_DM2001 = Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_DM2001

                ' Phase 5 adds a measurement and accounting parcel, also linked to 100 % of the
                ' total.
                If ww.fasi(5) Then
                    Esegui_macro("crea parcella ""OPE_MISURA"" ")
                    Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = "MISURA E CONTABILITA'"
                    Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
                    Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
                    Esegui_macro("inserisci argomento ""MIS_OGGETTO"" auto")
                    Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 100
                    Esegui_macro("inserisci argomento ""MIS_IMPORTO_DELLE_OPERE"" auto")
                    Lavoro.parcelle(Lavoro.parcella_attiva).Tipo_di_intervento = 0
                    ' Classe_diversa_da_1a is 0 when the main category description begins with
                    ' "I/" and 1 otherwise; e.g. "I/b" gives 0, while "II/a" begins with "II" and
                    ' gives 1.
                    If Left(ww.parcelle(1).Descrizione_Classe_categoria_principale, 2) = "I/" Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = 0
                    Else
                        Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = 1
                    End If
                    Esegui_macro("inserisci argomento ""MIS_TIPO_OPERE"" auto")
                    ' A sotto_versione of 2 or 3 inserts the DM2001 spending argument; any other
                    ' value instead copies the L143 spending percentage from ww.parcelle(2) and
                    ' inserts the L143 argument.
                    Select Case sotto_versione
                        Case 2, 3
                            Esegui_macro("inserisci argomento ""MIS_SPESE_DM2001"" ")
                        Case Else
                            Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = ww.parcelle(2).percentuale_spese_L143
                            Esegui_macro("inserisci argomento ""MIS_SPESE_L143"" auto")
                    End Select
                    Esegui_macro("inserisci argomento ""MIS_INARCASSA"" ")
                    Esegui_macro("inserisci argomento ""MIS_IVA"" ")
                End If


                ' One private-works parcel per remaining ww parcel; when num_parcelle is 2 or less
                ' the loop does not run.
                For i = 2 To ww.num_parcelle - 1

                    Esegui_macro("crea parcella ""OPE_PRIVATI"" ")

                    Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = ww.parcelle(i).Oggetto
                    Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False
                    Lavoro.parcelle(Lavoro.parcella_attiva).proint = True
                    Esegui_macro("inserisci argomento ""PRI_OGGETTO"" auto ")
                    ' A percentage-based parcel gets both its percentage and a derived amount
                    ' (e.g. 15 % of 200000 = 30000); otherwise the fixed amount is copied as it is
                    ' and the linked percentage is not assigned.
                    If ww.parcelle(i).in_percentuale Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = ww.parcelle(i).Percentuale_Importo_Linkato
                        importo = ww.parcelle(i).Percentuale_Importo_Linkato
                        Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = Euro(importo * Lavoro.eImporto_delle_opere / 100D)
                    Else
                        Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = ww.parcelle(i).eImporto_delle_opere
                    End If

                    Esegui_macro("inserisci argomento ""PRI_IMPORTO_DELLE_OPERE"" auto")
                    Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = ww.parcelle(i).Classe_categoria_principale
                    Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(i).Descrizione_Classe_categoria_principale
                    Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(i).Indice_descrizione_classe_categoria
                    Esegui_macro("inserisci argomento ""PRI_CLASSE_E_CATEGORIA"" auto")

                    ' Unlike the split between coordination and main parcel above, these parcels
                    ' carry the rates of every selected phase, from A to L.
                    If ww.fasi(1) Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_A = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_B = 1
                    End If
                    If ww.fasi(2) Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_C = 1
                    End If
                    If ww.fasi(3) Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_D = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_F = 1

                    End If
                    If ww.fasi(4) Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G2 = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I = 1
                        Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L = 1
                    End If

                    Esegui_macro("inserisci argomento ""PRI_ALIQUOTE_PARZIALI"" auto")
                    Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = ww.parcelle(i).percentuale_spese_L143
                    Esegui_macro("inserisci argomento ""PRI_SPESE_L143"" auto")
                    Esegui_macro("inserisci argomento ""PRI_INARCASSA"" auto")
                    Esegui_macro("inserisci argomento ""PRI_IVA"" ")

                Next

            Else

            End If

            ' The safety-coordination parcel is built when any of the five F494 phases is
            ' selected, whether or not the multi-work branch ran.
            If ww.F494(1) Or ww.F494(2) Or ww.F494(3) Or ww.F494(4) Or ww.F494(5) Then

                Esegui_macro("crea parcella ""OPE_494"" ")
                Lavoro.parcelle(Lavoro.parcella_attiva).Oggetto = "COORDINAMENTO SICUREZZA NEI CANTIERI"
                Lavoro.parcelle(Lavoro.parcella_attiva).coordinamento = False               'SIC_OGGETTO
                Lavoro.parcelle(Lavoro.parcella_attiva).proint = True                       'SIC_OGGETTO
                Esegui_macro("inserisci argomento ""SIC_OGGETTO"" auto ")
                Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 100
                Esegui_macro("inserisci argomento ""SIC_IMPORTO_DELLE_OPERE"" auto ")  'SIC_IMPORTO_LAVORI
                ' Class and category come from the coordination parcel in Lavoro.parcelle(2); the
                ' description and its index are copied from ww only for a class value from 1 to
                ' 26.
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = Lavoro.parcelle(2).Classe_categoria
                If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria > 0 And Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria <= 26 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = ww.parcelle(1).Descrizione_Classe_categoria_principale
                    Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = ww.parcelle(1).Indice_descrizione_classe_categoria
                End If
                Esegui_macro("inserisci argomento ""SIC_CLASSE_E_CATEGORIA"" auto ")
                ' Each of the five Fasi fields is reset to 0 and set to 1 only when the matching
                ' F494 flag is on, so no earlier value on the parcel carries over.
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_1 = 0
                If ww.F494(1) Then Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_1 = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_2 = 0
                If ww.F494(2) Then Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_2 = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_3 = 0
                If ww.F494(3) Then Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_3 = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_4 = 0
                If ww.F494(4) Then Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_4 = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_5 = 0
                If ww.F494(5) Then Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_5 = 1
                Esegui_macro("inserisci argomento ""SIC_FASI"" auto ")
                ' The safety parcel inserts the DM2001 spending argument whatever the
                ' sotto_versione, unlike the measurement parcel.
                Esegui_macro("inserisci argomento ""SIC_SPESE_DM2001"" auto ")
                Esegui_macro("inserisci argomento ""SIC_INARCASSA"" auto ")
                Esegui_macro("inserisci argomento ""SIC_IVA"" auto ")
                Esegui_macro("mostra parcella attiva")
            End If

            ' The summary is shown in every case, including when no parcel was created above.
            Esegui_macro("mostra riepilogo")

    End Sub


End Module
