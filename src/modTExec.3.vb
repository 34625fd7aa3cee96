' Maps a row key from the list to a modal dialog or a macro command, and handles how a row dialog
' closes or is saved and inserted. Keys carry a practice prefix (GIU, PRO, PRI, MIS, SIC, CTU,
' GAR, OPE), and several prefixes often share one dialog. The three routines share the work
' object's active parcel and active argument, module-level selection variables and the session
' flags. The expected order is opening with T_Apri_form, then closing with T_Chiudi_form, or
' saving with Ctrl+Enter through T_Salva_e_inserisci.
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Partial Module modTExec
#Region "T_Apri_form"

   Public Sub T_Apri_form(ByVal l As clsLavoro, ByVal form As String)
      ' The Catch is empty, so an exception thrown by any dialog or macro is dropped and the
      ' caller carries on as if nothing happened.
      Try
         'Prosegue in caso d'errore

         Select Case form
            Case "OPE_OGGETTO"
               frmSessioneV5.ShowDialog()
               Exit Sub
            Case "OPE_PUBBLICO", "OPE_MISURA", "OPE_PRIVATI", "OPE_494", "OPE_CTU", "OPE_GIUDIZIALI", "OPE_GARA"
               ' The new parcel is shown by its position, taken from the parcel count after
               ' creation: with 2 parcels, creation makes 3 and the command sent is "mostra
               ' parcella 3".
               Esegui_macro("crea parcella """ & form & """")
               Esegui_macro("mostra parcella " + CStr(Lavoro.parcelle.Count))
               Exit Sub
            Case "OPE_PIC_PUBBLICO" 'Fino alla 0.96
               Esegui_macro("crea coordinata pubblico")
               Exit Sub
            Case "OPE_IVA_CONTRIB"
               Esegui_macro("ins iva")
               Exit Sub
            Case "OPE_RIE_CNI"
               Esegui_macro("mostra riepilogo CNI")
               Exit Sub
            Case "OPE_PER_FASI"
               Esegui_macro("dividi per fasi")
               Exit Sub
            Case "OPE_PIC_PRIVATI"
               Esegui_macro("crea coordinata privati")
               Exit Sub
            Case "GIU_OGGETTO", "PRO_OGGETTO", "PRI_OGGETTO", "MIS_OGGETTO", "SIC_OGGETTO", "CTU_OGGETTO", "GAR_OGGETTO"
               frmOggetto.ShowDialog()
               Exit Sub
            Case "GIU_RIFERIMENTI", "PRO_RIFERIMENTI", "PRI_RIFERIMENTI", "MIS_RIFERIMENTI", "SIC_RIFERIMENTI", "CTU_RIFERIMENTI", "GAR_RIFERIMENTI"
               frmRiferimenti.ShowDialog()
               Exit Sub
            Case "PRO_CLASSE_E_CATEGORIA", "PRI_CLASSE_E_CATEGORIA", "SIC_CLASSE_E_CATEGORIA"
               frmClasse.ShowDialog()
               Exit Sub
            Case "GIU_CATEGORIA"
               frmZ1.ShowDialog()
               Exit Sub
            Case "GAR_CATEGORIA"
               frmZ1_Opere_Gara.ShowDialog()
               Exit Sub
            Case "GIU_COMPLESSITA"
               frmComplessita.ShowDialog()
               Exit Sub
            Case "GIU_PREST01", "GIU_PREST01", "GIU_PREST02", "GIU_PREST03", "GIU_PREST04", "GIU_PREST05", "GIU_PREST06", "GIU_PREST07", "GIU_PREST08", "GIU_PREST09", "GIU_PREST10", "GIU_PREST11", "GIU_PREST12"
               ' The chosen key is stored in the module-level variable before the modal dialog
               ' opens.
               categoria_giudiziale_selezionata = form
               frmPrestDorberel.ShowDialog()
               Exit Sub
            Case "GAR_PREST01", "GAR_PREST01", "GAR_PREST02", "GAR_PREST03", "GAR_PREST04", "GAR_PREST05", "GAR_PREST06", "GAR_PREST07", "GAR_PREST08", "GAR_PREST09", "GAR_PREST10", "GAR_PREST11"
               ' The key is stored here before the gara dialog opens.
               categoria_gara_selezionata = form
               frmZ2_Prest_Gara.ShowDialog()
               Exit Sub
            Case "GAR_IMPORTO_DELLE_OPERE", "GIU_IMPORTO_DELLE_OPERE", "PRO_IMPORTO_DELLE_OPERE", "PRI_IMPORTO_DELLE_OPERE", "MIS_IMPORTO_DELLE_OPERE", "SIC_IMPORTO_DELLE_OPERE"
               frmImporto.ShowDialog()
               Exit Sub
            Case "CTU_IMPORTO_RIF"
               frmImpCTU.ShowDialog()
               Exit Sub
            Case "CTU_TIPO_PREST"
               frmTipoCTU.ShowDialog()
            ' The CTU_TIPO_PREST and MIS_TIPO_OPERE cases have no Exit Sub of their own; they
            ' leave through the Exit Sub after End Select.
            Case "GAR_IMPORTO_PARZIALE", "PRO_IMPORTO_PARZIALE", "PRI_IMPORTO_PARZIALE", "MIS_IMPORTO_PARZIALE", "SIC_IMPORTO_PARZIALE", "GIU_IMPORTO_PARZIALE"
               frmImpSAL.ShowDialog()
               Exit Sub
            Case "PRO_ALIQUOTE_PARZIALI"
               'La mantieni fino alla 0.96
               frmParzializzazioni.ShowDialog()
               Exit Sub
            Case "PRI_ALIQUOTE_PARZIALI" 'Da non considerare
               frmParziali143.ShowDialog()
               Exit Sub
            Case "PRO_ALIQUOTE_INTEGRATIVE" ' Non utlizzerai più
               frmIntegrazioni.ShowDialog()
               Exit Sub
            Case "PRO_ART_17", "PRI_ART_17"
               frmArt17.ShowDialog()
               Exit Sub
            Case "PRO_ART_21", "PRI_ART_21"
               frmArt21.ShowDialog()
               Exit Sub
            Case "GIU_SPESE_DOC", "PRO_SPESE_DOC", "PRI_SPESE_DOC", "MIS_SPESE_DOC", "SIC_SPESE_DOC", "CTU_SPESE_DOC", "GAR_SPESE_DOC"
               frmSpeDoc.ShowDialog()
               Exit Sub
            Case "MIS_TIPO_OPERE"
               frmTipoMisura.ShowDialog()
            Case "GIU_SPESE_L143", "PRI_SPESE_L143", "MIS_SPESE_L143", "SIC_SPESE_L143"
               frmSpePerc.ShowDialog()
               Exit Sub
            Case "SIC_FASI"
               frmFasi494.ShowDialog()
               Exit Sub
            Case "SIC_INCREMENTI"
               frmIntegr494.ShowDialog()
               Exit Sub
            Case "SIC_MAGGIORAZIONI"
               frmMagg494.ShowDialog()
               Exit Sub
            ' Select Case takes the first Case that matches, so GIU_IVA, GAR_IVA, GIU_INARCASSA
            ' and GIU_PREST01 are handled by their earlier cases and never by later repeats.
            Case "GIU_IVA", "GAR_IVA"
               ' Deferred: "ins iva" swaps the list for the summary's, and Mono's list, still handling
               ' the click that opened this row, would then focus a row the new list lacks and fail.
               frmTarifa.BeginInvoke(Sub() Esegui_macro("ins iva"))
               Exit Sub
            Case "GIU_INARCASSA", "GAR_INARCASSA"
               Esegui_macro("ins inarcassa")
               Exit Sub
            Case "PRO_4", "PRO_INARCASSA", "PRO_IVA", "PRO_RITENUTA", "PRO_SPESE_DM2001", "PRO_URGENZA", "PRO_SOSPENSIONE_INCARICO", "PRO_STRALCIO", "PRI_4", "PRI_INARCASSA", "PRI_IVA", "PRI_RITENUTA", "PRI_URGENZA", "PRI_SPESE_L143", "PRI_SOSPENSIONE_INCARICO", "PRI_STRALCIO", "GIU_4", "GIU_INARCASSA", "GIU_IVA", "GIU_RITENUTA"
               ' The label sits just before Catch, so this jump ends the sub with no dialog
               ' opened, the same result as Exit Sub.
               GoTo ContinuaInElaborazione
            Case Else
               ' Any unmatched key gets a modal "coming soon" message instead of a dialog.
               frmMsg.Label1.Text = "Funzione di prossima implementazione"
               frmMsg.ShowDialog()
         End Select
         Exit Sub
ContinuaInElaborazione:
      Catch ex As Exception
      End Try
   End Sub

   ''' <summary>
   ''' Ends a row dialog opened by T_Apri_form: the active row is full, or empty and off the sheet;
   ''' a full row is inserted when Auto_insert is on; the sheet and the list are redrawn.
   ''' </summary>
   Public Sub T_Chiudi_form(ByVal pieno As Boolean)
      ' Everything here applies to the argument that is active in the active parcel at the moment
      ' of closing.
      With Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo)
         .vuoto = Not pieno
         ' Example: closing with pieno False sets vuoto True and inserito False, so the parcel is
         ' not redrawn and only the list is.
         If Not pieno Then .inserito = False
         sessione_modificata = True
         ' Any close counts as an edit, so the session is flagged as changed and as not yet
         ' autosaved.
         sessione_autosalvata = False
         ' Auto-insert only adds a full row. A full row that was already inserted stays inserted
         ' even when Auto_insert is off.
         If Auto_insert And pieno Then .inserito = True
         If .inserito Then Esegui_macro(".mostra parcella attiva")
      End With
      Esegui_macro(".mostra lista")
   End Sub

   ''' <summary>
   ''' Ctrl+Enter in a row dialog saves it (ok) and inserts the row; read on KeyDown, as under Mono
   ''' Ctrl+Enter types Enter, not a line feed.
   ''' </summary>
   Public Sub T_Salva_e_inserisci(ByVal e As KeyEventArgs, ByVal ok As Action)
      ' The sub returns unless the key is Enter with Ctrl held. Any other key goes on to the
      ' dialog's normal handling.
      If e.KeyCode <> Keys.Enter Or Not e.Control Then Exit Sub
      ' Suppressing the key press stops the Enter from also reaching the focused control.
      e.SuppressKeyPress = True
      ' The ok action runs first so the row is saved before the insert command reads the active
      ' argument's name.
      ok()
      Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
   End Sub
#End Region

End Module
