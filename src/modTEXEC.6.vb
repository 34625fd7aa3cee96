' Keeps the frmTarifa label and list view in step with the active parcella of a clsLavoro, and
' hands fixed commands to Esegui_macro. Showing a parcella first makes it the active one, runs the
' ".mostra lista" macro, picks an update routine from the parcella's tipo, and then refreshes the
' session header with the work's file name. Redrawing rebuilds the list from the active parcella's
' argomenti, choosing an icon for each Tipo. The procedures share state through the frmTarifa
' controls, the work's parcella_attiva index and the module-level num_argomenti counter.
Partial Module modTExec

    Public Sub T_Crea_riepilogo(ByVal l As Object)
        ' Passes a fixed macro command; the argument l is not read.
        Esegui_macro("crea parcella R000")

    End Sub

    Public Sub T_Chiudi_icone()
        Dim i As Integer
        ' Only icon indices 1 and 3 change, to 0 and 2, which are the icons T_Ridisegna_lista
        ' gives to non-inserted figures; items with any other icon keep it.
        For i = 0 To frmTarifa.lista.Items.Count - 1
            Select Case frmTarifa.lista.Items(i).ImageIndex
                Case 1
                    frmTarifa.lista.Items(i).ImageIndex = 0
                Case 3
                    frmTarifa.lista.Items(i).ImageIndex = 2
            End Select
        Next
    End Sub

    '-------------------------------------------------------------------------------
    ' TMostra_riepilogo
    '-------------------------------------------------------------------------------
    Public Sub T_Mostra_riepilogo()
        Esegui_macro("mostra parcella 1")

    End Sub

    '-------------------------------------------------------------------------------
    ' Ridisegna_lista
    '-------------------------------------------------------------------------------
    Public Sub T_Ridisegna_lista(ByVal l As clsLavoro)
        Dim nuovo_argomento As New clsArgomento
        Dim idx As Integer
        With l
            ' Se è stato definito l'oggetto visualizza nella casella testo il codice
            ' seguito dalla definizione
            If .parcelle(l.parcella_attiva).oggetto <> "" And .parcelle(l.parcella_attiva).argomenti(1).inserito Then
                frmTarifa.label1.Text = .parcella_attiva & "." & .parcelle(l.parcella_attiva).oggetto
            Else
                ' Altrimenti visualizza il codice seguito dall'intestazione della macro
                frmTarifa.label1.Text = .parcella_attiva & "." & .parcelle(l.parcella_attiva).descrizione
            End If

            With l.parcelle(l.parcella_attiva)
                If .duplicata Then
                    ' The suffix is added after either label branch, so a duplicate parcella is
                    ' marked in both cases.
                    frmTarifa.label1.Text &= " (duplicata)"
                End If

            End With
            ' The list is cleared first, so afterwards it holds only the current argomenti and
            ' nothing from a previous redraw.
            frmTarifa.lista.Clear()
            For Each nuovo_argomento In .parcelle(l.parcella_attiva).argomenti
                ' Argomenti of Tipo 10 get no list item, so list positions can drift from
                ' argomento positions; the Tag set below keeps the Key for mapping an item back.
                If nuovo_argomento.Tipo <> 10 Then
                    frmTarifa.lista.Items.Add(nuovo_argomento.Testo, 0)
                    idx = frmTarifa.lista.Items.Count - 1
                    frmTarifa.lista.Items(idx).ToolTipText = nuovo_argomento.ToolTip
                    frmTarifa.lista.Items(idx).Tag = nuovo_argomento.Key

                    ' Any Tipo without a Case here keeps the icon 0 given by Items.Add.
                    Select Case nuovo_argomento.Tipo
                        Case 1                  ' standard
                            frmTarifa.lista.Items(idx).ImageIndex = 8
                        Case 0                  ' notazione
                            frmTarifa.lista.Items(idx).ImageIndex = 6
                        Case 4                  ' COMMENTO
                            frmTarifa.lista.Items(idx).ImageIndex = 9
                        Case 2                  ' Figura
                            ' An inserted figure or title shows icon 10 with its text blanked; a
                            ' figure not yet inserted shows 0 or 2 depending on Vuoto.
                            If nuovo_argomento.Inserito Then
                                frmTarifa.lista.Items(idx).ImageIndex = 10
                                frmTarifa.lista.Items(idx).Text = ""
                            Else
                                If (nuovo_argomento.Vuoto) Then
                                    frmTarifa.lista.Items(idx).ImageIndex = 0
                                Else
                                    frmTarifa.lista.Items(idx).ImageIndex = 2
                                End If
                            End If
                        Case 3                  ' titolo
                            If (nuovo_argomento.Inserito) Then
                                frmTarifa.lista.Items(idx).ImageIndex = 10
                                frmTarifa.lista.Items(idx).Text = ""
                            Else
                                frmTarifa.lista.Items(idx).ImageIndex = 5
                            End If
                    End Select
                End If


            Next nuovo_argomento
        End With


    End Sub

    '-------------------------------------------------------------------------------
    ' tmostra_parcella
    '-------------------------------------------------------------------------------
    Public Sub T_Mostra_parcella(ByVal l As clsLavoro, ByVal n_parcella As Integer)
        Dim nuovo_argomento As New clsArgomento
        Dim parcella_precedente As Integer
        Dim tipo_parcella

        parcella_precedente = l.parcella_attiva
        ' The active index must change before the label, macro and dispatch run, because all of
        ' them read parcella_attiva.
        l.parcella_attiva = n_parcella

        frmTarifa.label1.Text = l.parcelle(l.parcella_attiva).descrizione
        Esegui_macro(".mostra lista")


        tipo_parcella = l.parcelle(n_parcella).tipo

        ' Each tipo has a plain and an "OPE_" form that go to the same routine; a tipo with no
        ' match gets no update but still reaches the header call.
        Select Case tipo_parcella
            Case "R000"

                ' The summary update is the only one not given the parcella index.
                T_Aggiorna_riepilogo(1, l)
            Case "PROGETTO", "OPE_PUBBLICO"
                T_Aggiorna_parcella_progetto(1, l, l.parcella_attiva)
            Case "GARA", "OPE_GARA"
                T_Aggiorna_parcella_gara(1, l, l.parcella_attiva)
            Case "PRIVATI", "OPE_PRIVATI"
                T_Aggiorna_parcella_privati(1, l, l.parcella_attiva)
            Case "GIUDIZIALI", "OPE_GIUDIZIALI"
                T_Aggiorna_parcella_giudiziali(1, l, l.parcella_attiva)
            Case "MISURA", "OPE_MISURA"
                T_Aggiorna_parcella_misura(1, l, l.parcella_attiva)
            Case "494", "OPE_494"
                T_Aggiorna_parcella_494(1, l, l.parcella_attiva)
            Case "CTU", "OPE_CTU"
                T_Aggiorna_parcella_CTU(1, l, l.parcella_attiva)
        End Select

        Call Intesta_sessione(l.Nome_file)
    End Sub

    '-------------------------------------------------------------------------------
    ' Svuota_menu
    '-------------------------------------------------------------------------------
    Public Sub T_Svuota_menu()
        ' Svuota il menu
        num_argomenti = 0
        frmTarifa.lista.Clear()

    End Sub


End Module
