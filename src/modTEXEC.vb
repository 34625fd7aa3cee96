' Runs text commands typed in a console. Esegui_macro logs the command line and has
' Interpreta_macro split it into words in the shared macro array. It then branches on the first
' word and on the second or third word, and calls T_ routines that act on Lavoro. After each
' command it refreshes the session header and may call itself again with a dot-prefixed autosave
' command. A leading dot keeps a command out of ListBox1, and the parser strips that dot before
' reading the words.
Partial Module modTExec

#Region "API per visualizzazione"
    ''' <summary>
    ''' Win32 SendMessage, with the message codes for pressing and releasing the left mouse button,
    ''' so a click can be sent to a window handle.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Boolean
    Const WM_LBUTTONDOWN As Integer = &H201
    Const WM_LBUTTONUP As Integer = &H202
#End Region

    ''' <summary>
    ''' Splits t on spaces into macro(1), macro(2) and so on, and lowercases each word. A word that
    ''' opens with a double quote runs to the next lone quote, so it can hold spaces and keeps its
    ''' case. For example, salva tutto "My File.xml" gives macro(0)="3", macro(1)="salva",
    ''' macro(2)="tutto" and macro(3)="My File.xml".
    ''' </summary>
    Public Sub Interpreta_macro(ByVal t As String, ByVal macro() As String)
        'Crea l'array macro avendo come sorgente la singola riga da analizzare, t, e come destinazione macro()
        'Il separatore e' lo spazio
        'macro(0) contiene il numero di elementi
        Dim i As Integer, j As Integer, k As Integer, primo As Integer
        Dim g As Integer, h As Integer, trovato As Boolean

        ' Only indexes 1 to UBound are cleared, so empty or comment lines leave macro(0) with its
        ' earlier value.
        k = UBound(macro)

        'azzera prima tutte le variabili
        For i = 1 To k
            macro(i) = ""
        Next i

        'toglie gli spazi prima e dopo il testo
        t = Trim(t)
        If t = "" Then Exit Sub

        'rende sicure le sotituzioni
        For i = 1 To Len(t)
            ' Tabs and other control characters become spaces here, after the Trim above, so they
            ' act as word separators.
            If Asc(Mid(t, i, 1)) < 32 Then Mid(t, i, 1) = " "
        Next i

        '-------inizio sostituzione variabili----
        If Mid(t, 1, 1) = "'" Then
            j = 0
        Else
            ' The dot only marks a command as internal for Esegui_macro and is not part of the
            ' first word.
            If Mid(t, 1, 1) = "." Then
                t = Right(t, Len(t) - 1)
            End If
            j = 1
            g = 1 : h = 1
            trovato = False
            If Mid(t, 1, 1) = """" Then
                trovato = True : g = 2 : h = 2
            End If
            While h <= Len(t)
                If trovato Then
                    If Mid(t, h, 1) <> """" Then
                        h = h + 1
                    Else
                        ' A doubled quote inside a quoted word is stepped over as text; the loop
                        ' further down turns it into a single quote.
                        If Mid(t, h + 1, 1) = """" Then
                            h = h + 2
                        Else
                            primo = h - g
                            macro(j) = Mid(t, g, primo)
                            ' t still starts with the opening quote at this point, so quoted words
                            ' keep their case.
                            If Mid(t, 1, 1) <> """" Then macro(j) = LCase(macro(j))

                            t = Trim(Mid(t, h + 1))
                            If Len(t) > 0 Then
                                If Mid(t, 1, 1) = """" Then
                                    trovato = True : g = 2 : h = 2
                                Else
                                    trovato = False : g = 1 : h = 1
                                End If
                                ' The word count grows only if text remains after the closing
                                ' quote.
                                j = j + 1
                            End If
                        End If
                    End If
                Else
                    If Mid(t, h, 1) <> " " Then
                        h = h + 1
                    Else
                        primo = h - g
                        macro(j) = Mid(t, g, primo)

                        If Mid(t, 1, 1) <> """" Then macro(j) = LCase(macro(j))

                        t = Trim(Mid(t, h))
                        If Mid(t, 1, 1) = """" Then trovato = True : g = 2 : h = 2 Else trovato = False : g = 1 : h = 1
                        j = j + 1
                    End If
                End If
            End While

            ' Stores the last word, which ends at the end of the line. If a quote was never
            ' closed, h has gone past the end and the word is everything after the opening quote.
            primo = h - g
            If Len(t) > 0 Then
                macro(j) = Mid(t, g, primo)
                If Mid(t, 1, 1) <> """" Then macro(j) = LCase(macro(j))
            End If

            'toglie le virgolette doppie
            For i = 1 To j
                ' Scans each word from the right and turns every pair of quotes into one. For
                ' example, say ""hi"" becomes say "hi".
                For g = Len(macro(i)) - 1 To 1 Step -1
                    If Mid(macro(i), g, 2) = """" & """" Then
                        macro(i) = Mid(macro(i), 1, g - 1) & Mid(macro(i), g + 1)
                        g = g - 1
                    End If
                Next g
            Next i
            ' The count is stored as text, for example "3".
            macro(0) = Format(j)
        End If

    End Sub

    ''' <summary>
    ''' Entry point for one command line. Every error inside it is caught here, so a bad command
    ''' only beeps.
    ''' </summary>
    Public Sub Esegui_macro(ByVal t As String)
        Dim primo, ultimo As Integer
        Dim primo_comando, primo_oggetto As String
        Try
            'macro()= {"numero comandi", "primo comando", "primo oggetto", 
            '"primo valore", "secondo valore", "terzo valore", "quarto valore"}

            frmHelp.Close()
            ' Shows the number of parcels and, in brackets, the active one before the command
            ' runs.
            frmConsole.Label1.Text = "NUM PARCELLE : " & Lavoro.parcelle.Count & "(" & Lavoro.parcella_attiva & ")"
            frmConsole.ListBox2.Items.Add(t) 'Aggiunge la riga corrente al ListBox2 che registra l'ultimo comando inviato
            If Left(t, 1) <> "." Then frmConsole.ListBox1.Items.Add(t) 'Memorizza il comando all'interno della lista, a meno che non inizi per "."
            frmTarifa.Cursor = Cursors.WaitCursor 'Cambia il cursore

            'Interpreta_macro analizza il comando t e lo scompatta inserendo i valori specifici, dovuti al
            'riferimento generico, in macro()
            Interpreta_macro(t, macro)

            'Analizza in primo comando, poi il secondo
            primo_comando = macro(1)
            ' Only macro(1) to macro(4) are read. A missing word is an empty string, so it never
            ' matches any Case.
            Select Case primo_comando
                Case "chiudi" 'Oggetto generico
                    T_Chiudi_icone()

                Case "add", "crea"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "rie", "riepilogo"
                            ' The summary is created as a parcel with the fixed code "R000".
                            T_Crea_parcella(Lavoro, "R000")

                        Case "par", "parcella"
                            T_Crea_parcella(Lavoro, macro(3))

                        Case "disciplinare"
                            T_Crea_disciplinare(macro(3))

                        Case "coordinata"
                            Select Case macro(3)
                                Case "pubblico" : T_Coordinata_pubblico(Lavoro)
                                Case "privati" : T_Coordinata_privati(Lavoro)
                            End Select

                    End Select

                Case "cancella"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "tutto" : T_Cancella_tutto(Lavoro, macro(3))
                    End Select

                Case "copia"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "par", "parcella"
                            ' When the third word is "attiva" or missing, the active parcel is
                            ' copied.
                            If macro(3) = "attiva" Or macro(3) = "" Then
                                'riferimento alla parcella attiva
                                T_Copia_parcella(Lavoro, Lavoro.parcella_attiva)
                            Else
                                'riferimento ad una parcella con un preciso valore numerico
                                T_Copia_parcella(Lavoro, macro(3))
                            End If
                    End Select

                Case "dividi"
                    ' This reads the third word and ignores the second, so a line such as dividi
                    ' per fasi matches.
                    primo_oggetto = macro(3)
                    Select Case primo_oggetto
                        Case "fasi" : T_Dividi_per_fasi(Lavoro)
                    End Select

                Case "fine"
                    T_Fine()

                Case "form"
                    T_Apri_form(Lavoro, macro(2))

                Case "ins", "inserisci"
                    'crea un argomento, il cui numero può essere dichiarato tra parentesi 
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "argomento"
                            T_Inserisci_argomento(Lavoro, macro(3), macro(4))
                        Case "iva"
                            T_inserisci_iva(Lavoro)
                        Case "inarcassa"
                            T_inserisci_inarcassa(Lavoro)
                    End Select

                Case "leggi"
                    T_Leggi_sessione_in_XML(macro(2), True, False, Lavoro)

                Case "salva"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "tutto" : T_Salva_sessione_in_XML(macro(3), Lavoro)
                        Case "parcella"
                            If macro(3) = "attiva" Then
                                T_Salva_parcella_in_XML(Lavoro.parcella_attiva, macro(4), Lavoro)
                            Else
                                T_Salva_parcella_in_XML(macro(3), macro(4), Lavoro)
                            End If
                    End Select

                Case "mostra"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "rie", "riepilogo"
                            ' With no third word, parcel 1 is shown; with any third word, the CNI
                            ' summary is shown instead.
                            If macro(3) = "" Then
                                T_Mostra_parcella(Lavoro, 1)
                            Else
                                T_Mostra_riepilogo_CNI(2, Lavoro)
                            End If

                        Case "par", "parcella"
                            Select Case macro(3)
                                Case "attiva" : T_Mostra_parcella(Lavoro, Lavoro.parcella_attiva)
                                ' A third word that is not a number makes CInt throw, and the
                                ' outer Catch handles it.
                                Case Else : T_Mostra_parcella(Lavoro, CInt(macro(3)))
                            End Select

                        Case "lista" : T_Ridisegna_lista(Lavoro)
                        Case "tutto" : T_Mostra_tutto(Lavoro)
                    End Select

                Case "stampa"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "riepilogo" : T_Aggiorna_riepilogo(2, Lavoro)
                        Case "parcella" : T_Aggiorna_parcella(2, Lavoro, CInt(macro(3)))
                    End Select

                Case "svuota"
                    primo_oggetto = macro(2)

                    Select Case primo_oggetto
                        Case "menu", "menù"
                            T_Svuota_menu()
                    End Select

                Case "togli"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        Case "argomento" : T_Togli_argomento(Lavoro, macro(3))
                        Case "parcella" : T_Togli_parcella(Lavoro, CInt(macro(3)), macro(4))
                        Case "tutto"
                            ' Runs one "togli parcella 2 auto" for each parcel beyond the first,
                            ' always naming index 2. Each nested call is recorded in ListBox1 and
                            ' runs its own header refresh and autosave check.
                            ultimo = Lavoro.parcelle.Count
                            For primo = 2 To ultimo
                                Esegui_macro("togli parcella 2 auto")
                            Next primo
                    End Select

                Case "zoom"
                    primo_oggetto = macro(2)
                    Select Case primo_oggetto
                        ' Fits the whole page in the preview, while "tutto" sets a fixed 30% zoom
                        ' instead.
                        Case "pagina" : frmTarifa.c1p.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.WholePage
                        Case "tutto" : frmTarifa.c1p.ZoomFactor = 0.3
                    End Select

                Case Else
                    ' Lines that match no command are shown back to the user in a modal message.
                    frmMsg.Label1.Text = "Comando non riconosciuto: " & t
                    frmMsg.ShowDialog()

            End Select

            ' Runs after every command that does not throw, including nested ones.
            Intesta_sessione(Lavoro.Nome_file)
            ' Autosaves only when there is more than one parcel, the session is modified and not
            ' yet autosaved. The leading dot keeps this command out of the history list.
            If Lavoro.parcelle.Count > 1 And sessione_modificata And Not sessione_autosalvata Then Esegui_macro(".salva tutto autosave.tp6")

            frmTarifa.Cursor = Cursors.Default

        Catch ex As Exception
            ' The cursor must be reset here as well, because an exception skips the reset above
            ' along with the header refresh and autosave.
            frmTarifa.Cursor = Cursors.Default
            Beep()
        End Try
    End Sub

#Region "Comandi alto livello"

    ''' <summary>
    ''' Opens frmDisciplinare2 as a modal dialog and returns when it is closed.
    ''' </summary>
    Public Sub T_Crea_disciplinare(ByVal f As String)
        'Gennaio2013
        'Inserisce una testo per legge 11/2012
        frmDisciplinare2.ShowDialog()
    End Sub

#End Region


End Module
