' Handles session-level commands on a clsLavoro job: adding and removing a topic (argomento) in
' the active statement, resetting the job for a new session, exiting, printing or exporting all
' statements, and running the public-works coordination wizard. Statements live in L.parcelle,
' which is indexed from 1, and the current one is chosen through parcella_attiva. Edits set the
' module flags sessione_modificata and sessione_autosalvata, and T_Fine reads the first of these
' to decide whether to ask before exiting. Redisplay and follow-up actions go through Esegui_macro
' command strings. Printing and export walk the statements in order, making each one active in
' turn and restoring the user's selection afterwards.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modTExec

    ''' <summary>
    ''' Acts on the named topic of the active statement. An empty topic opens its form through a
    ''' "form" macro, or in "auto" mode is only flagged as inserted. A filled topic marks the
    ''' session changed and then acts by its tipo: tipo 2 and 3 set inserito, tipo 4 runs "crea
    ''' disciplinare" only for OPE_WIZ_DISCIPLINARE, and any other tipo does nothing more.
    ''' </summary>
    Public Sub T_Inserisci_argomento(ByVal L As clsLavoro, ByVal arg$, ByVal auto As String)


        With L.parcelle(L.parcella_attiva)

            If .argomenti(arg).vuoto = True Then
                ' Any value of auto other than exactly "auto", Nothing included, takes the
                ' interactive path, and the session flags are not touched on this branch.
                If Not (auto = "auto") Then
                    Esegui_macro("form """ & arg & """")
                Else
                    .argomenti(arg).vuoto = True
                    ' In auto mode an empty topic counts as inserted without opening its form.
                    .argomenti(arg).inserito = True
                End If
            ElseIf .argomenti(arg).vuoto = False Then
                ' These flags are set before the tipo check, so even a tipo with no case below
                ' marks the session as changed and not yet autosaved.
                sessione_modificata = True
                sessione_autosalvata = False
                Select Case .argomenti(arg).tipo
                    Case 4
                        Select Case arg
                            Case "OPE_WIZ_DISCIPLINARE"
                                Esegui_macro("crea disciplinare")
                        End Select
                    Case 2
                        .argomenti(arg).inserito = True
                        ' In auto mode the statement is not redisplayed.
                        If Not (auto = "auto") Then
                            Esegui_macro(".mostra parcella attiva")
                        End If
                    Case 3
                        .argomenti(arg).inserito = True
                        If Not (auto = "auto") Then
                            Esegui_macro(".mostra parcella attiva")
                        End If
                End Select
            End If
        End With

    End Sub


    ''' <summary>
    ''' Removal needs no check of tipo or vuoto: it clears inserito, flags the session and always
    ''' redraws the active statement.
    ''' </summary>
    Public Sub T_Togli_argomento(ByVal L As clsLavoro, ByVal arg$)

        With L.parcelle(L.parcella_attiva)
            .argomenti(arg).inserito = False
            sessione_modificata = True
            sessione_autosalvata = False
            Esegui_macro(".mostra parcella attiva")
        End With
    End Sub

    ''' <summary>
    ''' Blanks every job field, leaves an empty statement list with parcella_attiva 0, and clears
    ''' both session flags, so T_Fine will exit without asking until something is edited.
    ''' </summary>
    Public Sub T_Nuova_sessione(ByVal l As clsLavoro)

        l.Nome_file = ""
        With l
            .Cliente.albo = ""
            .Cliente.cap = ""
            .Cliente.delibera = ""
            .Cliente.denominazione = ""
            .Cliente.ente = ""
            .Cliente.fisco = ""
            .Cliente.indirizzo = ""
            .Cliente.iva = ""
            .Cliente.località = ""
            .Cliente.num_iscrizione = ""
            .Cliente.polizza = ""
            ' pubblico is the one client field set to True rather than blanked, so a new client
            ' starts as public.
            .Cliente.pubblico = True
            .Cliente.titolo = ""
        End With
        l.Denominazione_lavoro = ""
        l.indirizzo = ""
        l.città = ""
        l.provincia = ""
        l.Luogo_lavoro = ""
        l.Classe_categoria_principale = 0
        l.Descrizione_prestazioni = ""
        l.eImporto_delle_opere = 0
        l.Formula_delle_opere = ""
        l.eImponibile = 0
        l.Descrizione_Classe_categoria_principale = ""
        l.Data = ""
        With l
            .QE.eIva4 = 0
            .QE.eIva10 = 0
            .QE.eIva20 = 0
            .QE.eSic = 0
            .QE.eOut = 0
            .QE.eObiettivo = 0
            .QE.eAll = 0
            .QE.eImp = 0
            .QE.eAcq = 0
            .QE.eCom = 0
            .QE.eAss = 0
            .QE.ePub = 0
            .QE.eAcc = 0
            .QE.eFac1 = 0
            .QE.txt1 = 0
            .QE.eFac2 = 0
            .QE.txt2 = 0
        End With
        ' After Clear no statement exists, so parcella_attiva 0 refers to none, and code that
        ' reads L.parcelle(L.parcella_attiva) needs a statement added first.
        l.parcelle.Clear()
        l.parcella_attiva = 0
        l.argomento_attivo = ""
        sessione_modificata = False
        sessione_autosalvata = False


    End Sub

    ''' <summary>
    ''' Ends the program. With unsaved changes it asks first and exits only on a yes; otherwise it
    ''' exits at once. On either path the autosave files are deleted before End.
    ''' </summary>
    Public Sub T_Fine( _
    )

        ' Reset before the dialog so that only an explicit yes from frmSiNo lets the program
        ' close.
        Risposta = False

        If sessione_modificata = True Then

            frmSiNo.Label1.Text = "I dati sono stati modificati. Volete chiudere senza salvare ?"
            frmSiNo.ShowDialog()
            If Risposta = True Then
                ' Errors are ignored so that missing autosave files do not block the exit. End
                ' then terminates the process at once; Resume Next would skip it after a failed
                ' Kill, so error handling is switched off first.
                On Error Resume Next
                Kill("autosave.tp6")
                Kill("autosave.tp6.bak")
                On Error GoTo 0
                End
            End If

        Else

            ' With no changes there is nothing to lose, so the same cleanup runs without asking.
            On Error Resume Next
            Kill("autosave.tp6")
            Kill("autosave.tp6.bak")
            On Error GoTo 0
            End

        End If


    End Sub

    ''' <summary>
    ''' Prints all statements in one document: it removes empty statements, draws each one with
    ''' output mode 2 (the mode given to OpenDoc), and then shows frmPrint with the finished sheet.
    ''' </summary>
    Public Sub T_Stampa_tutto()


        Dim i As Integer
        ' index stays -1 until a selection has been saved, so the handler restores parcella_attiva
        ' only when there is one; aperto likewise tells it whether EndDoc is still owed.
        Dim index As Integer = -1
        Dim aperto As Boolean = False
        Try

            If Lavoro.parcelle.Count = 1 Then
                frmMsg.Label1.Text = "Non esistono prestazioni da stampare"
                frmMsg.ShowDialog()
            Else
                index = Lavoro.parcella_attiva
                OpenDoc(2, False)
                aperto = True
                Dim num As Integer = Lavoro.parcelle.Count

                Elimina_parcelle_vuote(Lavoro)
                ' A removal shows the summary, which is then the selection to restore.
                index = Lavoro.parcella_attiva


                ' The count is tested again after Elimina_parcelle_vuote, because removing empty
                ' statements can leave only one.
                If Lavoro.parcelle.Count > 1 Then

                    For i = 1 To Lavoro.parcelle.Count

                        ' The loop changes the selection to each statement in turn, which is why
                        ' index is put back after the loop.
                        Lavoro.parcella_attiva = i

                        ' tipo is an Object compared under Option Strict Off, so these string
                        ' tests are late-bound. A tipo that matches none of the branches draws
                        ' nothing but still counts toward the page breaks.
                        Dim tipo As Object = Lavoro.parcelle.Item(i).tipo
                        If (tipo = "R000") Then
                            T_Aggiorna_riepilogo(2, Lavoro)

                        ElseIf (tipo = "PROGETTO") OrElse (tipo = "OPE_PUBBLICO") Then 'PERIZIALI
                            T_Aggiorna_parcella_progetto(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "GIUDIZIALI") OrElse (tipo = "OPE_GIUDIZIALI") Then 'GIUDIZIALI
                            T_Aggiorna_parcella_giudiziali(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "GARA") OrElse (tipo = "OPE_GARA") Then 'GARA E AFFIDAMENTI
                            T_Aggiorna_parcella_gara(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "PRIVATI") OrElse (tipo = "OPE_PRIVATI") Then 'PRIVATI
                            T_Aggiorna_parcella_privati(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "MISURA") OrElse (tipo = "OPE_MISURA") Then 'MISURA
                            T_Aggiorna_parcella_misura(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "494") OrElse (tipo = "OPE_494") Then '494 criteri DM 19.4.01
                            T_Aggiorna_parcella_494(2, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "CTU") OrElse (tipo = "OPE_CTU") Then
                            T_Aggiorna_parcella_CTU(2, Lavoro, Lavoro.parcella_attiva)

                        End If

                        ' Page breaks go only between statements. For example, with three
                        ' statements a page is started after the first and after the second but
                        ' not after the third, giving three pages.
                        If i < Lavoro.parcelle.Count Then
                            frmPrint.foglio.NewPage()
                        End If
                    Next

                    ' The document is ended before the preview is shown, and aperto is cleared at
                    ' once so the handler cannot end it a second time.
                    frmPrint.foglio.EndDoc()
                    aperto = False
                    frmPrint.ShowDialog()

                    Lavoro.parcella_attiva = index
                    ' Drawing a statement may show its rows in the list (Verifica_parametri): show the
                    ' restored statement's again.
                    Esegui_macro(".mostra lista")

                Else

                    frmMsg.Label1.Text = "Non esistono ancora prestazioni da stampare"
                    frmMsg.ShowDialog()

                End If

            End If

        Catch ex As Exception
            ' On any failure the sheet is closed if still open, the saved selection is put back
            ' and the exception text is shown.
            Beep()
            If aperto Then frmPrint.foglio.EndDoc()
            If index <> -1 Then Lavoro.parcella_attiva = index
            frmMsg.Label1.Text = ex.Message
            frmMsg.ShowDialog()
        End Try


    End Sub


    ''' <summary>
    ''' Exports all statements to the RTF file f with the same order and dispatch as T_Stampa_tutto,
    ''' but using output mode 5, and then opens f through Process.Start. Unlike printing, it does
    ''' not remove empty statements first and does not reshow the list.
    ''' </summary>
    Public Sub T_Stampa_tutto_RTF(ByVal f As String)


        Dim i As Integer
        Dim index As Integer = -1
        Dim rtfAperto As Boolean = False
        Try

            If Lavoro.parcelle.Count = 1 Then
                frmMsg.Label1.Text = "Non esistono prestazioni da stampare"
                frmMsg.ShowDialog()
            Else
                index = Lavoro.parcella_attiva
                RTF_Open(f)
                rtfAperto = True
                Dim num As Integer = Lavoro.parcelle.Count

                If Lavoro.parcelle.Count > 1 Then

                    For i = 1 To Lavoro.parcelle.Count

                        Lavoro.parcella_attiva = i

                        Dim tipo As Object = Lavoro.parcelle.Item(i).tipo
                        If (tipo = "R000") Then
                            T_Aggiorna_riepilogo(5, Lavoro)

                        ElseIf (tipo = "PROGETTO") OrElse (tipo = "OPE_PUBBLICO") Then 'PERIZIALI
                            T_Aggiorna_parcella_progetto(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "GIUDIZIALI") OrElse (tipo = "OPE_GIUDIZIALI") Then 'GIUDIZIALI
                            T_Aggiorna_parcella_giudiziali(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "GARA") OrElse (tipo = "OPE_GARA") Then 'GARA E AFFIDAMENTI
                            T_Aggiorna_parcella_gara(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "PRIVATI") OrElse (tipo = "OPE_PRIVATI") Then 'PRIVATI
                            T_Aggiorna_parcella_privati(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "MISURA") OrElse (tipo = "OPE_MISURA") Then 'MISURA
                            T_Aggiorna_parcella_misura(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "494") OrElse (tipo = "OPE_494") Then '494 criteri DM 19.4.01
                            T_Aggiorna_parcella_494(5, Lavoro, Lavoro.parcella_attiva)

                        ElseIf (tipo = "CTU") OrElse (tipo = "OPE_CTU") Then
                            T_Aggiorna_parcella_CTU(5, Lavoro, Lavoro.parcella_attiva)

                        End If

                        If i < Lavoro.parcelle.Count Then
                            RTF_NewPage()
                        End If
                    Next

                    RTF_Close()
                    rtfAperto = False
                    Process.Start(f)
                    Lavoro.parcella_attiva = index

                Else

                    frmMsg.Label1.Text = "Non esistono ancora prestazioni da stampare"
                    frmMsg.ShowDialog()

                End If

            End If

        Catch
            ' Errors here are not shown: the handler only beeps, closes the RTF file if still open
            ' and restores the selection.
            Beep()
            If rtfAperto Then RTF_Close()
            If index <> -1 Then Lavoro.parcella_attiva = index
        End Try


    End Sub


    ''' <summary>
    ''' Runs the public-works coordination wizard. It rebuilds ww with 11 empty entries and checks
    ''' that the works amount is set. It then shows a chain of dialogs, each one choosing the next
    ''' through ww.indice. With sotto_versione 0 or 1, it finally replaces the existing statements
    ''' with those built by Crea_Pro_Int.
    ''' </summary>
    Public Sub T_Coordinata_pubblico(ByVal l As clsLavoro)

        Dim ind As Integer
        'Effettua coordinamento delle prestazioni per opere pubbliche

        ww.parcelle.Clear()
        ' Eleven entries are created, matching the highest indice (11) for which the loop still
        ' shows frmPROINT01.
        For i As Integer = 1 To 11
            aggiungi_WW_parcella(ww)
        Next i
        ww.indice = 0
        ww.DM2001 = True

        ' Or evaluates both sides here. The check reads l.parcelle(1) directly, so at least one
        ' statement must already exist.
        If l.parcelle(1).argomenti("OPE_OGGETTO").inserito = False Or l.eImporto_delle_opere = 0 Then

            'L'operazione di coordinamento è lecita solo dopo la parcella 0 che contiene gli importi per capitoli omogenei.
            'Se quest'ultima non è indicata nei rimborsi, non si può procedere.
            frmMsg.Label1.Text = "Impossibile procedere perchè l'importo opere non è specificato. Indicatelo nei Dati generali dell'opera."
            frmMsg.ShowDialog()

        Else


            ' The question is asked only when there is more than one statement and there are
            ' unsaved changes. Risposta is preset True, so only an explicit no from frmSiNo stops
            ' the wizard.
            If l.parcelle.Count > 1 And sessione_modificata = True Then
                Risposta = True
                frmSiNo.Label1.Text = "Le prestazioni già indicate verranno sostituite. Volete procedere senza salvare ?"
                frmSiNo.ShowDialog()
                If Risposta = False Then Exit Sub
            End If

            ' ww.indice drives the loop: 0 shows frmPROINT00, -1 shows frmPROINT02 and 1 to 11
            ' show frmPROINT01. The dialogs must change it, because the loop ends only when it
            ' drops to -2 or below.
            Do While ww.indice > -2

                'parcella 0 - calcolo delle categorie e degli importi delle categorie
                ind = ww.indice
                If ind = 0 Then
                    frmPROINT00.ShowDialog()

                    'Determinazione Importi per categoria

                ElseIf ind = -1 Then
                    'Integrazione per spese relative ai progetti edilizi al di fuori delle compensazioni
                    frmPROINT02.ShowDialog()

                ElseIf ind >= 1 Then
                    'Determinazione categorie specialistiche fino a un massimo di 10
                    If ww.indice <= 11 Then
                        frmPROINT01.ShowDialog()
                    Else
                        ' For example, an indice of 12 shows this message and sets indice to -1,
                        ' so the next pass shows frmPROINT02 instead.
                        frmMsg.Label1.Text = "max 10 prestazioni specialisriche"
                        frmMsg.ShowDialog()
                        ww.indice = -1
                    End If
                End If
            Loop
            ' Only -3 stops here and leaves the job untouched; -2, or any other value below -2,
            ' continues.
            If ww.indice = -3 Then Exit Sub
            ' For sotto_versione 2, 3 or any other value besides 0 and 1, no statement is built
            ' here and the wizard's results stay in ww.
            Select Case sotto_versione
                Case 2, 3
                Case 0, 1
                    ' Crea_Pro_Int writes into statement 2: the statements already there are replaced.
                    Esegui_macro(".togli tutto")
                    Crea_Pro_Int()
            End Select


            'Nel caso le parcelle vengano modificate direttamente, bisogna ricalcolare quanto dovuto al professionista.
        End If
    End Sub

End Module
