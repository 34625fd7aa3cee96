' Removes judicial services that do not fit the active parcel's class of works, then updates the
' argument groups that depend on them. For each selected service, the class picks one percentage
' column from the module-level prestazioni_giudiziali table, and a zero there deselects the
' service. If anything was removed, the user is told, and each of twelve contiguous service ranges
' is checked. A range with no selected service left has its GIU_PREST argument marked not inserted
' and empty. The ".mostra lista" macro then runs in every case.
Partial Module modTExec

    Public Sub Verifica_parametri()

        ' Used only as a flag: it becomes -1 when any service is cleared and is tested against
        ' zero after the loop.
        Dim errore As Double = 0
        Dim i As Integer
        Dim bVuoto As Boolean

        ' Dot-prefixed members belong to the active parcel. The unprefixed prestazioni_giudiziali
        ' is the separate percentage table, indexed by the same 1–102 service numbers.
        With lavoro.parcelle(Lavoro.parcella_attiva)

            ' The class chooses which percentage column decides each service. For example, class
            ' 10 falls in 9 To 11, so a selected service whose perc_strutture is 0 is deselected.
            For i = 1 To 102
                ' Class values outside 1–35 match no Case, so no service is cleared and errore
                ' stays 0.
                Select Case .Classe_giudiziale
                    Case 1 To 8
                        ' Both conditions must hold, so unselected services are left alone even
                        ' when their percentage is zero.
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_edilizia = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 9 To 11
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_strutture = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 12 To 17
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_impianti = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 18 To 21
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_viabilità = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 22 To 23
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_idraulica = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 24 To 26
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_tlc = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 27 To 34
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_paesaggio = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                    Case 35
                        If .prestazioni_giudiziali(i) And prestazioni_giudiziali(i).perc_territorio = 0 Then
                            .prestazioni_giudiziali(i) = False
                            errore = -1
                        End If

                End Select

            Next i

            ' Group cleanup runs only after a removal. Without one, argument flags stay untouched
            ' even if a group was already empty.
            If errore <> 0 Then
                ' The dialog is modal, so the flag updates below wait until the user closes it.
                frmMsg.Label1.Text = "Alcune prestazioni indicate non sono compatibili con la classe delle opere, e verranno rimosse."
                Call frmMsg.ShowDialog()

                ' bVuoto ends True when at least one service in the range is still selected; only
                ' when it stays False is the argument marked. For example, if services 1–3 were
                ' all cleared, GIU_PREST01 becomes not inserted and empty.
                bVuoto = False
                ' The twelve ranges are contiguous and cover 1–102 without overlap: 1–3, 4–6,
                ' 7–11, 12–19, 20–22, 23–40, 41–64, 65–75, 76–80, 81–93, 94–96 and 97–102, mapped
                ' in order to GIU_PREST01 through GIU_PREST12.
                For i = 1 To 3
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    ' Flags are only cleared here; a group that still has selected services keeps
                    ' whatever inserito and vuoto values it already had.
                    .ARGOMENTI("GIU_PREST01").inserito = False
                    .ARGOMENTI("GIU_PREST01").vuoto = True
                End If

                bVuoto = False
                For i = 4 To 6
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST02").inserito = False
                    .ARGOMENTI("GIU_PREST02").vuoto = True
                End If

                bVuoto = False
                For i = 7 To 11
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST03").inserito = False
                    .ARGOMENTI("GIU_PREST03").vuoto = True
                End If

                bVuoto = False
                For i = 12 To 19
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST04").inserito = False
                    .ARGOMENTI("GIU_PREST04").vuoto = True
                End If


                bVuoto = False
                For i = 20 To 22
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST05").inserito = False
                    .ARGOMENTI("GIU_PREST05").vuoto = True
                End If

                bVuoto = False
                For i = 23 To 40
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST06").inserito = False
                    .ARGOMENTI("GIU_PREST06").vuoto = True
                End If

                bVuoto = False
                For i = 41 To 64
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST07").inserito = False
                    .ARGOMENTI("GIU_PREST07").vuoto = True
                End If

                bVuoto = False
                For i = 65 To 75
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST08").inserito = False
                    .ARGOMENTI("GIU_PREST08").vuoto = True
                End If

                bVuoto = False
                For i = 76 To 80
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST09").inserito = False
                    .ARGOMENTI("GIU_PREST09").vuoto = True
                End If

                bVuoto = False
                For i = 81 To 93
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST10").inserito = False
                    .ARGOMENTI("GIU_PREST10").vuoto = True
                End If

                bVuoto = False
                For i = 94 To 96
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST11").inserito = False
                    .ARGOMENTI("GIU_PREST11").vuoto = True
                End If

                bVuoto = False
                For i = 97 To 102
                    If .prestazioni_giudiziali(i) Then bVuoto = True
                Next i
                If Not bVuoto Then
                    .ARGOMENTI("GIU_PREST12").inserito = False
                    .ARGOMENTI("GIU_PREST12").vuoto = True
                End If
            End If

            ' Runs whether or not anything was removed, after all deselections and flag changes,
            ' so the list is shown from the updated state.
            Call Esegui_macro(".mostra lista")

        End With

    End Sub

End Module
