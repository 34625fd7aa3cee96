' These procedures act on the services held in a clsLavoro's parcelle collection. They add or flag
' IVA and INARCASSA rows on each service, clear the session, build argument entries for a service,
' and pick the update routine for a service by its tipo. The collection is walked from index 2, so
' entry 1 is never handled by the loops. Before each macro call, parcella_attiva is set to the
' current index.
Imports Microsoft.VisualBasic.ControlChars
Partial Module modTExec


    ''' <summary>
    ''' A count of 1 or less means no services exist yet, so only a message is shown. Service types
    ''' not listed in the cases are skipped silently. After the loop, the summary is shown once and
    ''' a confirmation follows.
    ''' </summary>
    Public Sub T_inserisci_iva(ByVal l As BELLANIX.clsLavoro)


        If l.parcelle.Count <= 1 Then
            frmMsg.Label1.Text = "Non sono ancora state indicate delle prestazioni"
            frmMsg.ShowDialog()
            Exit Sub

        End If
        ' The loop starts at 2 because index 1 counts as "no services" in the guard above.
        For i As Integer = 2 To l.parcelle.Count
            Select Case l.parcelle(i).tipo
                Case "GIUDIZIALI", "OPE_GIUDIZIALI"
                    ' The active index is set before Esegui_macro runs for this service.
                    l.parcella_attiva = i
                    Esegui_macro(".inserisci argomento ""GIU_IVA""")
                    l.parcelle(i).argomenti("GIU_IVA").vuoto = False
                    l.parcelle(i).argomenti("GIU_IVA").inserito = True
                    l.parcelle(i).argomenti("GIU_INARCASSA").vuoto = False
                    l.parcelle(i).argomenti("GIU_INARCASSA").inserito = True
                ' Here only the INARCASSA row is flagged, and that happens before the macro runs.
                ' The GAR_IVA flags are left as they are.
                Case "GARA", "OPE_GARA"
                    l.parcella_attiva = i
                    l.parcelle(i).argomenti("GAR_INARCASSA").inserito = True
                    Esegui_macro(".inserisci argomento ""GAR_IVA""")
                Case "PROGETTO"
                    l.parcella_attiva = i
                    Esegui_macro(".inserisci argomento ""PRO_IVA""")
                    l.parcelle(i).argomenti("PRO_IVA").vuoto = False
                    l.parcelle(i).argomenti("PRO_IVA").inserito = True
                    l.parcelle(i).argomenti("PRO_INARCASSA").vuoto = False
                    l.parcelle(i).argomenti("PRO_INARCASSA").inserito = True

                Case "PRIVATI", "OPE_PRIVATI"

                    l.parcella_attiva = i
                    Esegui_macro(".inserisci argomento ""PRI_IVA""")
                    l.parcelle(i).argomenti("PRI_IVA").vuoto = False
                    l.parcelle(i).argomenti("PRI_IVA").inserito = True
                    l.parcelle(i).argomenti("PRI_INARCASSA").vuoto = False
                    l.parcelle(i).argomenti("PRI_INARCASSA").inserito = True
                Case "MISURA", "OPE_MISURA", "494", "OPE_494", "CTU", "OPE_CTU"
                    ' Their rows are MIS_, SIC_ and CTU_ IVA and INARCASSA.
                    Dim k As String = If(l.parcelle(i).tipo.EndsWith("MISURA"), "MIS", If(l.parcelle(i).tipo.EndsWith("494"), "SIC", "CTU"))
                    l.parcella_attiva = i
                    l.parcelle(i).argomenti(k & "_INARCASSA").inserito = True
                    Esegui_macro(".inserisci argomento """ & k & "_IVA""")


            End Select
        Next


        Esegui_macro(".mostra riepilogo")

        frmMsg.Label1.Text = "Inserita Iva e Inarcassa in tutte le prestazioni"
        frmMsg.ShowDialog()

    End Sub
    ''' <summary>
    ''' The guard is the same as in T_inserisci_iva. Only members of l are changed, even though l is
    ''' passed ByRef.
    ''' </summary>
    Public Sub T_inserisci_inarcassa(ByRef l As BELLANIX.clsLavoro)


        If l.parcelle.Count <= 1 Then
            frmMsg.Label1.Text = "Non sono ancora state indicate delle prestazioni"
            frmMsg.ShowDialog()
            Exit Sub

        End If
        ' Only GIUDIZIALI and GARA services get flagged. No macro runs and no message is shown.
        For i As Integer = 2 To l.parcelle.Count
            Select Case l.parcelle(i).tipo

                Case "GIUDIZIALI", "OPE_GIUDIZIALI"

                    l.parcelle(i).argomenti("GIU_INARCASSA").vuoto = False
                    l.parcelle(i).argomenti("GIU_INARCASSA").inserito = True
                Case "GARA", "OPE_GARA"
                    l.parcelle(i).argomenti("GAR_INARCASSA").inserito = True


            End Select
        Next


    End Sub
    ''' <summary>
    ''' Passing "auto" skips the unsaved-changes check. Every path that clears the session runs
    ''' T_Nuova_sessione, then creates the summary, then shows it.
    ''' </summary>
    Public Sub T_Cancella_tutto(ByVal l As BELLANIX.clsLavoro, ByVal auto As String)
        If auto = "auto" Then
            T_Nuova_sessione(l)
            Esegui_macro(".crea riepilogo")
            Esegui_macro(".mostra riepilogo")
            Exit Sub
        End If
        If modCOMPENSI.sessione_modificata Then
            ' Risposta is reset before the dialog, so a stale True from an earlier question cannot
            ' clear the session.
            modTARIFA.Risposta = False
            frmSiNo.Label1.Text = "I dati sono stati modificati. Volete chiudere senza salvare ?"
            frmSiNo.ShowDialog()


            If modTARIFA.Risposta = True Then
                T_Nuova_sessione(l)
                Esegui_macro(".crea riepilogo")
                Esegui_macro(".mostra riepilogo")
            End If
        Else
            T_Nuova_sessione(l)
            Esegui_macro(".crea riepilogo")
            Esegui_macro(".mostra riepilogo")
        End If

    End Sub


#Region "Creazione costanti argomento al livello della parcella"

    ''' <summary>
    ''' The default Vuoto depends on tipo: 2 and 10 give True, while 0, 1, 3 and 4 give False. Any
    ''' other tipo leaves whatever value the new object holds. If pieno is True, Vuoto is forced to
    ''' False, so tipo 2 with pieno True ends up not empty.
    ''' </summary>
    Public Sub T_Crea_argomento(ByVal p As clsParcella, ByVal key As String, ByVal testo As String, ByVal tipo As Integer, ByVal tooltip As String, ByVal pieno As Boolean)
        Dim a As New clsArgomento

        a.Testo = testo
        a.Tipo = tipo
        a.ToolTip = tooltip
        a.Key = key
        Select Case a.Tipo
            Case 0
                a.Vuoto = False
            Case 1
                a.Vuoto = False
            Case 2
                a.Vuoto = True
            Case 3
                a.Vuoto = False
            Case 4
                a.Vuoto = False
            Case 10
                a.Vuoto = True

        End Select
        If pieno = True Then a.Vuoto = False

        ' Indice is the count before the Add, so a service that already holds 3 arguments gives
        ' the new one Indice 3.
        a.Indice = p.argomenti.Count
        a.Inserito = False
        p.argomenti.Add(a, key)
        a = Nothing

    End Sub

#End Region
#Region "Aggiornamento parcella"

    ''' <summary>
    ''' Only the plain type names are routed here. OPE_ variants, GARA and CTU match no case and do
    ''' nothing.
    ''' </summary>
    Public Sub T_Aggiorna_parcella(ByVal dove As Integer, ByVal l As BELLANIX.clsLavoro, ByVal num_parcella As Integer)

        Select Case l.parcelle(num_parcella).tipo
            Case "R000"
                T_Aggiorna_riepilogo(dove, l)
            Case "GIUDIZIALI"
                T_Aggiorna_parcella_giudiziali(dove, l, num_parcella)
            Case "PROGETTO"
                T_Aggiorna_parcella_progetto(dove, l, num_parcella)
            Case "PRIVATI"
                T_Aggiorna_parcella_privati(dove, l, num_parcella)
            Case "MISURA"
                T_Aggiorna_parcella_misura(dove, l, num_parcella)
            ' "494" is matched but runs no update.
            Case "494"

        End Select

    End Sub

#End Region

End Module
