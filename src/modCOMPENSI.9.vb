' Zeroes, on one fee item of a job, the rates tied to phases that are switched off, and then
' removes the item or clears some of its input flags. The caller passes one integer flag per
' phase, and the item's tipo text selects which rates and which argomenti entries those flags
' govern. For types with rate fields, the rates are zeroed first and then summed, so an item whose
' rates all became zero has its argomenti flag set to False before the removal test reads it.
' Removal goes through Esegui_macro with a ".togli parcella" command built from the item index.
' The shared counters parcelle_eliminate and parcelle_invariate record what happened.
Option Strict Off
Option Explicit On
Partial Module modCOMPENSI
    ''' <summary>
    ''' fat, pre, def, ese, dl and alt are phase flags, tested against 0 or 1. togli picks the
    ''' action: True removes the item through a macro, and False only marks some argomenti entries
    ''' as not inserted. j indexes lavoro.parcelle and is also joined into the macro text, so j = 3
    ''' gives ".togli parcella 3 auto".
    ''' </summary>
    Public Sub Separa_fasi(ByVal lavoro As clsLavoro, ByVal j As Integer, ByVal fat As Integer, ByVal pre As Integer, ByVal def As Integer, ByVal ese As Integer, ByVal dl As Integer, ByVal alt As Integer, ByVal togli As Boolean)
        ' Every branch below reads and writes the same element lavoro.parcelle(j), so changes made
        ' here stay on that item.
        With lavoro.parcelle(j)
            ' P R O G E T T O
            '*********************************************
            If .tipo = "PROGETTO" Then
                ' Zeroing happens only when at least one of the two rate groups was entered. Each
                ' phase block clears both partial and integrative fields, even when only one of
                ' the two groups is marked as inserted.
                If .argomenti("PRO_ALIQUOTE_PARZIALI").inserito Or .argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito Then
                    ' Phase pre owns partials A and B and integratives M, N and O1 to O5.
                    If pre = 0 Then
                        .Parz_A = 0
                        .Parz_B = 0
                        .Inte_M = 0
                        .Inte_N = 0
                        .Inte_O1 = 0
                        .Inte_O2 = 0
                        .Inte_O3 = 0
                        .Inte_O4 = 0
                        .Inte_O5 = 0

                    End If

                    ' Phase def owns partials C to E and integratives P, Q and R1 to R4.
                    If def = 0 Then
                        .Parz_C = 0
                        .Parz_D = 0
                        .Parz_E = 0
                        .Inte_P = 0
                        .Inte_Q = 0
                        .Inte_R1 = 0
                        .Inte_R2 = 0
                        .Inte_R3 = 0
                        .Inte_R4 = 0

                    End If

                    If ese = 0 Then
                        .Parz_F = 0
                        .Parz_G = 0
                        .Parz_H = 0
                        .Parz_I = 0
                        .Inte_S = 0

                    End If

                    ' Phase dl owns partials L and L1 and integratives L2 to L4.
                    If dl = 0 Then
                        .Parz_L = 0
                        .Parz_L1 = 0
                        .Inte_L2 = 0
                        .Inte_L3 = 0
                        .Inte_L4 = 0
                    End If
                End If

                ' These sums run even when neither group was inserted, so leftover values still
                ' decide the flag. Example: only Parz_C = 10 and def = 0; Parz_C is zeroed, the
                ' sum is 0, and PRO_ALIQUOTE_PARZIALI becomes False.
                If .Parz_A + .Parz_B + .Parz_C + .Parz_D + .Parz_E + .Parz_F + .Parz_G + .Parz_H + .Parz_I + .Parz_L + .Parz_L1 = 0 Then .argomenti("PRO_ALIQUOTE_PARZIALI").inserito = False
                ' The integrative flag is cleared separately from the partial one; its value plays
                ' no part in the removal test that follows.
                If .Inte_M + .Inte_N + .Inte_O1 + .Inte_O2 + .Inte_O3 + .Inte_O4 + .Inte_O5 + .Inte_P + .Inte_Q + .Inte_R1 + .Inte_R2 + .Inte_R3 + .Inte_R4 + .Inte_S + .Inte_L2 + .Inte_L3 + .Inte_L4 = 0 Then .argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito = False

                '*********************************************************************************************************
                ' togli parcella progetto se non ci sono aliquote
                If togli And .argomenti("PRO_ALIQUOTE_PARZIALI").inserito = False Then
                    ' Only the partial-rate flag decides removal here, so an item left with
                    ' integrative rates alone is still removed when togli is True.
                    Esegui_macro(".togli parcella " & j & " auto")
                    ' Counts the removals made through this method; the counter is kept outside it
                    ' and this method never resets it.
                    parcelle_eliminate = parcelle_eliminate + 1
                End If
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            Else
                'P R I V A T I    2020
                If .tipo = "PRIVATI" OrElse .tipo = "OPE_PRIVATI" Then
                    ' PRIVATI and OPE_PRIVATI use a different letter layout from PROGETTO, and
                    ' they have no integrative group.
                    If .argomenti("PRI_ALIQUOTE_PARZIALI").inserito Then
                        ' Phase pre owns partials A and B.
                        If pre = 0 Then
                            .Parz_A = 0
                            .Parz_B = 0

                        End If

                        If def = 0 Then
                            .Parz_C = 0

                        End If

                        ' Phase ese owns partials D, E and F.
                        If ese = 0 Then
                            .Parz_D = 0
                            .Parz_E = 0
                            .Parz_F = 0
                        End If

                        If dl = 0 Then
                            .Parz_G1 = 0
                            .Parz_G2 = 0
                            .Parz_H = 0
                            .Parz_I = 0
                            .Parz_L = 0
                        End If
                    End If

                    ' As with PROGETTO, the sum is checked after zeroing, whether or not the flag
                    ' was set, so a zero total always clears PRI_ALIQUOTE_PARZIALI.
                    If .Parz_A + .Parz_B + .Parz_C + .Parz_D + .Parz_E + .Parz_F + .Parz_G1 + .Parz_G2 + .Parz_H + .Parz_I + .Parz_L = 0 Then .argomenti("PRI_ALIQUOTE_PARZIALI").inserito = False


                    '*********************************************************************************************************
                    If togli And .argomenti("PRI_ALIQUOTE_PARZIALI").inserito = False Then
                        ' Removal depends only on the flag just recomputed, so any zero total with
                        ' togli True removes the item.
                        Esegui_macro(".togli parcella " & j & " auto")
                        parcelle_eliminate = parcelle_eliminate + 1
                    End If

                    ' M I S U R A
                    '*********************************************
                Else
                    ' MISURA items have no per-phase rates in this method; the dl flag alone
                    ' decides their fate.
                    If .tipo = "MISURA" OrElse .tipo = "OPE_MISURA" Then


                        ' With togli True and dl = 0 the item is removed. Because the two
                        ' conditions exclude each other, only one of this pair of blocks ever
                        ' runs.
                        If (togli = True) And (dl = 0) Then
                            Esegui_macro(".togli parcella " & j & " auto")
                            parcelle_eliminate = parcelle_eliminate + 1
                        End If

                        ' Without removal, the item stays in place and only MIS_TIPO_OPERE is
                        ' marked as not inserted.
                        If (togli = False) And (dl = 0) Then
                            .argomenti("MIS_TIPO_OPERE").inserito = False
                        End If

                    Else
                        ' R I L I E V O  09/03/2004
                        '*********************************************
                        If .tipo = "RILIEVO" Then


                            ' RILIEVO is governed by def; removal and flag clearing exclude each
                            ' other through togli.
                            If (togli = True) And (def = 0) Then
                                Esegui_macro(".togli parcella " & j & " auto")
                                parcelle_eliminate = parcelle_eliminate + 1
                            End If

                            ' Both the RIL_CARATTERI and the RIL_PROFILI entries are cleared
                            ' together.
                            If (togli = False) And (def = 0) Then
                                .argomenti("RIL_CARATTERI").inserito = False
                                .argomenti("RIL_PROFILI").inserito = False
                            End If

                        Else
                            ' R I L I E V O  M A N U T E N Z I O N I
                            '*********************************************
                            If .tipo = "RILMAN" Then


                                ' RILMAN follows the same def rule as RILIEVO, but it clears only
                                ' MAN_PIANTE.
                                If (togli = True) And (def = 0) Then
                                    Esegui_macro(".togli parcella " & j & " auto")
                                    parcelle_eliminate = parcelle_eliminate + 1
                                End If

                                If (togli = False) And (def = 0) Then
                                    .argomenti("MAN_PIANTE").inserito = False
                                End If

                            Else
                                ' P I A N I U R B A N I
                                '*********************************************
                                If .tipo = "PIANIURB" Then


                                    ' PIANIURB is governed by fat.
                                    If (togli = True) And (fat = 0) Then
                                        ' sto_rimuovendo_tutto is True only for the length of this
                                        ' macro call and is set back to False right after it. No
                                        ' other type sets it around its removal.
                                        sto_rimuovendo_tutto = True
                                        Esegui_macro(".togli parcella " & j & " auto")
                                        sto_rimuovendo_tutto = False
                                        parcelle_eliminate = parcelle_eliminate + 1
                                    End If

                                    ' Both URB_SPESE and URB_SPESE_DOC are cleared when fat = 0
                                    ' and no removal is asked for.
                                    If (togli = False) And (fat = 0) Then
                                        .argomenti("URB_SPESE").inserito = False
                                        .argomenti("URB_SPESE_DOC").inserito = False
                                    End If

                                Else
                                    If .tipo = "AMBIENTE" Then


                                        ' AMBIENTE uses the same fat rule as PIANIURB, but it
                                        ' makes no change to sto_rimuovendo_tutto.
                                        If (togli = True) And (fat = 0) Then
                                            Esegui_macro(".togli parcella " & j & " auto")
                                            parcelle_eliminate = parcelle_eliminate + 1
                                        End If

                                        ' Only SIA_IMPORTO_DELLE_OPERE is cleared here.
                                        If (togli = False) And (fat = 0) Then
                                            .argomenti("SIA_IMPORTO_DELLE_OPERE").inserito = False
                                        End If

                                    Else
                                        'C O L L A U D O
                                        If .tipo = "COLLAUDO" OrElse .tipo = "TECNICO" OrElse .tipo = "TECNICOPRIVATI" OrElse .tipo = "CTU" OrElse .tipo = "OPE_CTU" Then
                                            ' These five types depend on alt only. With togli
                                            ' False nothing is changed on the item, and the
                                            ' invariate counter is not raised either.
                                            If (togli = True) And (alt = 0) Then
                                                Esegui_macro(".togli parcella " & j & " auto")
                                                parcelle_eliminate = parcelle_eliminate + 1
                                            End If


                                        Else
                                            '**************************************************
                                            '*           D E C R E T O    494/96
                                            '**************************************************
                                            If .tipo = "494" OrElse .tipo = "OPE_494" Then



                                                ' The 494 types act only when SIC_FASI is set. If it
                                                ' is not, the item is neither changed nor removed,
                                                ' and neither counter moves.
                                                If .argomenti("SIC_FASI").inserito Then
                                                    ' Phase pre owns Fasi_1; def, fat and alt are not
                                                    ' read for this type.
                                                    If pre = 0 Then
                                                        .Fasi_1 = 0

                                                    End If

                                                    ' Phase ese owns Fasi_2 and Fasi_4.
                                                    If ese = 0 Then
                                                        .Fasi_2 = 0
                                                        .Fasi_4 = 0

                                                    End If

                                                    ' Phase dl owns Fasi_3 and Fasi_5.
                                                    If dl = 0 Then
                                                        .Fasi_3 = 0
                                                        .Fasi_5 = 0

                                                    End If

                                                    ' Example: only Fasi_2 = 5 and ese = 0; Fasi_2 is
                                                    ' zeroed, the total becomes 0, and SIC_FASI is
                                                    ' cleared.
                                                    If .Fasi_1 + .Fasi_2 + .Fasi_3 + .Fasi_4 + .Fasi_5 = 0 Then .argomenti("SIC_FASI").inserito = False


                                                    ' This test sits inside the SIC_FASI block, so it
                                                    ' reads the flag as just recomputed above.
                                                    If togli And .argomenti("SIC_FASI").inserito = False Then
                                                        Esegui_macro(".togli parcella " & j & " auto")
                                                        parcelle_eliminate = parcelle_eliminate + 1
                                                    End If
                                                End If

                                            Else
                                                If .tipo = "DISCREZIONE" Then


                                                    ' Each DISCREZIONE item names a single phase through
                                                    ' tipo_discrez: 0 fat, 1 pre, 2 def, 3 ese, 4 dl, 5
                                                    ' alt. Only the pair of tests matching that value
                                                    ' can fire, and nothing happens unless DIS_TIPO is
                                                    ' set.
                                                    If .argomenti("DIS_TIPO").inserito Then

                                                        ' Here removal needs the matching flag equal to 1,
                                                        ' while the clearing test below needs it equal to 0.
                                                        ' The two tests compare against opposite values.
                                                        If togli And .tipo_discrez = 0 And fat = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        ' Clearing DIS_IMPORTO_DELLE_PRESTAZIONI leaves the
                                                        ' item in place; the same entry is cleared for
                                                        ' whichever tipo_discrez value matches.
                                                        If (togli = False) And (fat = 0) And (.tipo_discrez = 0) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                        ' The same pattern repeats for each tipo_discrez
                                                        ' value, with a different phase flag paired to each
                                                        ' value.
                                                        If togli And .tipo_discrez = 1 And pre = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        If (togli = False) And (pre = 0) And (.tipo_discrez = 1) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                        If togli And .tipo_discrez = 2 And def = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        If (togli = False) And (def = 0) And (.tipo_discrez = 2) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                        If togli And .tipo_discrez = 3 And ese = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        If (togli = False) And (ese = 0) And (.tipo_discrez = 3) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                        If togli And .tipo_discrez = 4 And dl = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        If (togli = False) And (dl = 0) And (.tipo_discrez = 4) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                        ' tipo_discrez values outside 0 to 5 match none of
                                                        ' these tests, so such an item is left as it is.
                                                        If togli And .tipo_discrez = 5 And alt = 1 Then
                                                            Esegui_macro(".togli parcella " & j & " auto")
                                                            parcelle_eliminate = parcelle_eliminate + 1
                                                        End If

                                                        If (togli = False) And (alt = 0) And (.tipo_discrez = 5) Then
                                                            .argomenti("DIS_IMPORTO_DELLE_PRESTAZIONI").inserito = False
                                                        End If

                                                    End If

                                                Else
                                                    '**************************************************
                                                    '*           V A C A Z I O N I   2003
                                                    '**************************************************
                                                    If .tipo = "VACAZIONE" Then


                                                        ' VACAZIONE uses the same tipo_discrez to phase
                                                        ' mapping and the same 1/0 tests as DISCREZIONE. It
                                                        ' is guarded by VAC_TIPO and clears VAC_SPESE_VAC.
                                                        If .argomenti("VAC_TIPO").inserito Then


                                                            ' Example: tipo_discrez = 0, fat = 1 and togli True
                                                            ' removes the item; with fat = 0 and togli False,
                                                            ' VAC_SPESE_VAC is cleared instead.
                                                            If togli And .tipo_discrez = 0 And fat = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (fat = 0) And (.tipo_discrez = 0) Then
                                                                .argomenti("VAC_SPESE_VAC").inserito = False
                                                            End If

                                                            If togli And .tipo_discrez = 1 And pre = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (pre = 0) And (.tipo_discrez = 1) Then
                                                                .argomenti("VAC_SPESE_VAC").inserito = False
                                                            End If

                                                            If togli And .tipo_discrez = 2 And def = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (def = 0) And (.tipo_discrez = 2) Then
                                                                .argomenti("VAC_SPESE_VAC").inserito = False
                                                            End If

                                                            If togli And .tipo_discrez = 3 And ese = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (ese = 0) And (.tipo_discrez = 3) Then
                                                                .argomenti("VAC_SPESE_VAC").inserito = False
                                                            End If

                                                            If togli And .tipo_discrez = 4 And dl = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (dl = 0) And (.tipo_discrez = 4) Then
                                                                .argomenti("VAC_SPESE_VAC").inserito = False
                                                            End If

                                                            If togli And .tipo_discrez = 5 And alt = 1 Then
                                                                Esegui_macro(".togli parcella " & j & " auto")
                                                                parcelle_eliminate = parcelle_eliminate + 1
                                                            End If

                                                            If (togli = False) And (alt = 0) And (.tipo_discrez = 5) Then
                                                                .argomenti(VAC_SPESE_VAC).inserito = False
                                                            End If

                                                        End If
                                                    Else
                                                        ' Reached only when tipo matches none of the listed
                                                        ' types. Items of a known type that are kept do not
                                                        ' add to this counter.
                                                        parcelle_invariate = parcelle_invariate + 1
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With

    End Sub

End Module
