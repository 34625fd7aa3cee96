''' <summary>
''' The row dialogs of the statements, opened as the list opens them ("form KEY" with the row as
''' Lavoro.argomento_attivo), answered and confirmed with OK; the sheet is read back as the RTF
''' export writes it.
''' </summary>
Public Class RowDialogsTest

    ''' <summary>A new job with one statement of the given kind, shown.</summary>
    Private Shared Sub Nuova(ByVal kind As String)
        Program.Macro("cancella tutto auto")
        Program.Macro("crea parcella " & kind)
        Program.Macro("mostra parcella 2")
    End Sub

    ''' <summary>
    ''' This is late-bound through Object so the tests can reach any statement member by name. Each
    ''' call reads parcella_attiva again, so after a Nuova it returns the newly shown statement.
    ''' </summary>
    Private Shared Function P() As Object
        Return Lavoro.parcelle(Lavoro.parcella_attiva)
    End Function

    ''' <summary>The active statement drawn again, as the RTF export writes it.</summary>
    Private Shared Function Foglio() As String
        Program.Macro("mostra parcella attiva")
        Return Sheet.Foglio()
    End Function

    <Fact>
    Public Sub GeneralDataSetTheJobTotalAndTheLinkedAmounts()
        Nuova("OPE_PUBBLICO")
        ' The link share is set before the works amount row goes in and the general total is
        ' typed, so statement 2 follows that total at 50 %.
        Program.Do(Sub() P().Percentuale_Importo_Linkato = 50)
        Program.Macro("inserisci argomento ""PRO_IMPORTO_DELLE_OPERE"" auto")
        Program.Macro("mostra riepilogo")
        ' The notices are cleared here, so the DEMO notice checked below can only come from
        ' confirming this dialog.
        Program.Messages.Clear()
        Riga(Of frmSessioneV5)("OPE_OGGETTO", Sub(f)
                                                   f.txtPro_albo.Text = "Ingegneri di Roma"
                                                   f.Text1.Text = "1000000"
                                               End Sub)
        Assert.Equal("Ingegneri di Roma", Lavoro.Professionista.albo)
        Assert.True(Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito)
        ' Demo: the typed total is replaced by a random one, with a notice.
        Assert.Contains(Program.Messages, Function(m) m.Contains("DEMO"))
        ' The check is a range and not 1000000 because demo mode replaces the typed total with a
        ' random amount.
        Assert.InRange(Lavoro.eImporto_delle_opere, 0.01D, 2500000D)
        ' Whatever total was drawn, the linked statement holds half of it. Both sides go through
        ' the same Euro conversion, so the comparison does not depend on how the halving rounds.
        Assert.Equal(Euro(Lavoro.eImporto_delle_opere / 2), Lavoro.parcelle(2).eImporto_delle_opere)
    End Sub

    <Fact>
    Public Sub SubjectAndDescriptionAreTheStatementTexts()
        Nuova("OPE_MISURA")
        ' Ctrl+Enter inserts the row even when OK alone would not.
        Dim auto = Auto_insert
        ' Auto_insert is saved first and restored in Finally, so the later tests still run with
        ' its default of on, even if this step throws.
        Auto_insert = False
        Try
            ' The last argument makes Riga send Enter with Control through OnKeyDown instead of
            ' clicking Label3.
            Riga(Of frmOggetto)("MIS_OGGETTO", Sub(f) f.Text1.Text = "Contabilita lavori" & vbCrLf & "lotto 2", True)
        Finally
            Auto_insert = auto
        End Try
        Assert.True(P().argomenti("MIS_OGGETTO").inserito)
        Riga(Of frmRiferimenti)("MIS_RIFERIMENTI", Sub(f) f.Text1.Text = "Stati di avanzamento")
        ' The subject's text becomes the statement's oggetto with its line break kept.
        Assert.Equal("Contabilita lavori" & vbCrLf & "lotto 2", P().oggetto)
        Assert.True(P().argomenti("MIS_RIFERIMENTI").inserito)
        Dim s = Foglio()
        Assert.Contains("lotto 2", s)
        Assert.Contains("Stati di avanzamento", s)
        ' A single space counts as no text, so the row is marked vuoto.
        Riga(Of frmRiferimenti)("MIS_RIFERIMENTI", Sub(f) f.Text1.Text = " ")
        Assert.True(P().argomenti("MIS_RIFERIMENTI").vuoto)
    End Sub

    <Fact>
    Public Sub PartialAmountIsRandomInDemoAndDocumentedExpensesAreNot()
        Nuova("OPE_PUBBLICO")
        Program.Messages.Clear()
        Riga(Of frmImpSAL)("PRO_IMPORTO_PARZIALE", Sub(f)
                                                        f.Text1.Text = "100000"
                                                        ' The first option is stored as
                                                        ' motivo_importo_parziale = 1.
                                                        f._Option1_1.Checked = True
                                                    End Sub)
        Assert.Equal(1, P().motivo_importo_parziale)
        Assert.InRange(CDec(P().eImporto_parziale), 0.01D, 2500000D)
        Assert.Contains(Program.Messages, Function(m) m.Contains("DEMO"))
        ' Entered before the works amount, it is drawn all the same.
        Assert.Contains("Importo delle opere progettate e non eseguite", Foglio())
        ' The works amount is set after the partial amount, and the row must still be drawn.
        Program.Do(Sub() P().eImporto_delle_opere = 3000000D)
        Assert.Contains("Importo delle opere progettate e non eseguite", Foglio())

        ' Documented expenses are not replaced in demo mode, so the typed 1500 is stored exactly.
        Riga(Of frmSpeDoc)("PRO_SPESE_DOC", Sub(f) f.Text1.Text = "1500")
        Assert.Equal(1500D, P().eSpese_documentate)
        Assert.False(P().argomenti("PRO_SPESE_DOC").vuoto)
        ' The joined notices are the failure message, so a notice that stopped the insertion shows
        ' in the test output.
        Assert.True(P().argomenti("PRO_SPESE_DOC").inserito, String.Join("|", Program.Messages))
        ' An amount of zero makes the row empty again.
        Riga(Of frmSpeDoc)("PRO_SPESE_DOC", Sub(f) f.Text1.Text = "0")
        Assert.True(P().argomenti("PRO_SPESE_DOC").vuoto)
    End Sub

    <Fact>
    Public Sub SurchargesAndExpensesInPercentArePrinted()
        Nuova("OPE_PRIVATI")
        Riga(Of frmArt17)("PRI_ART_17", Sub(f) f.Text1.Text = "15")
        ' Only the second and third surcharges are typed, so art_21_1 stays 0 and its line
        ' "soluzioni diverse e distinte" is not printed.
        Riga(Of frmArt21)("PRI_ART_21", Sub(f)
                                            f.Text2.Text = "20"
                                            f.Text3.Text = "10"
                                        End Sub)
        ' Opened with nothing set, the bar stands at 30 %.
        Riga(Of frmSpePerc)("PRI_SPESE_L143", Sub(f) Assert.Equal(3000, f.HScrollBar1.Value))
        ' A bar value of 3000 is stored as 30.0, which means the bar counts hundredths of a
        ' percent.
        Assert.Equal(15.0, P().Magg_DL_impegnativa)
        Assert.Equal({0.0, 20.0, 10.0}, {P().art_21_1, P().art_21_2, P().art_21_3})
        Assert.Equal(30.0, P().percentuale_spese_L143)
        Dim s = Foglio()
        Assert.Contains("Lavori particolarmente impegnativa", s)
        Assert.Contains("elaborati superiori al normale", s)
        Assert.DoesNotContain("soluzioni diverse e distinte", s)
        Assert.Contains("in percentuale, vedi", s)
    End Sub

    <Fact>
    Public Sub KindsOfWorksAppraisalAndSafetyIncrementsArePrinted()
        Nuova("OPE_MISURA")
        ' The second option gives Tipo_di_intervento = 2, and the tick gives Classe_diversa_da_1a
        ' = 1.
        Riga(Of frmTipoMisura)("MIS_TIPO_OPERE", Sub(f)
                                                     f._Option1_2.Checked = True
                                                     f.Check1.Checked = True
                                                 End Sub)
        Assert.Equal({2, 1}, {P().Tipo_di_intervento, P().Classe_diversa_da_1a})
        Dim s = Foglio()
        Assert.Contains("Aggiunte e ampliamenti", s)
        Assert.Contains("Riduzione per classe delle opere diversa dalla 1a", s)

        ' Nuova clears the whole job, so each kind is checked on its own fresh statement.
        Nuova("OPE_CTU")
        Riga(Of frmTipoCTU)("CTU_TIPO_PREST", Sub(f) f._Option1_6.Checked = True)
        Assert.Equal(6, P().tipo_Ctu)
        Assert.Contains("Estimo (art.13)", Foglio())

        Nuova("OPE_494")
        Program.Do(Sub() P().Fasi_5 = 1)
        ' Index 1 of the check array sets only Magg_2, which gives {0, 1, 0}.
        Riga(Of frmIntegr494)("SIC_INCREMENTI", Sub(f) f.Check1(1).Checked = True)
        Assert.Equal({0, 1, 0}, {P().Magg_1, P().Magg_2, P().Magg_3})
        Assert.Contains("Incremento per adeguamento del piano e del fascicolo", Foglio())
        ' Unticking the only increment leaves the row empty, and it is also taken off the sheet.
        Riga(Of frmIntegr494)("SIC_INCREMENTI", Sub(f) f.Check1(1).Checked = False)
        Assert.True(P().argomenti("SIC_INCREMENTI").vuoto)
        Assert.False(P().argomenti("SIC_INCREMENTI").inserito)
    End Sub

    ''' <summary>With Auto_insert on (the default), a row confirmed with nothing ticked stays off the
    ''' sheet; Cancel leaves the job as modified as it was.</summary>
    <Fact>
    Public Sub ARowLeftEmptyStaysOffAndCancelKeepsTheJobModified()
        Nuova("OPE_PRIVATI")
        ' The dialog is confirmed untouched. The fill only checks that Auto_insert is on.
        Riga(Of frmParziali143)("PRI_ALIQUOTE_PARZIALI", Sub(f) Assert.True(Auto_insert))
        Assert.True(P().argomenti("PRI_ALIQUOTE_PARZIALI").vuoto)
        Assert.False(P().argomenti("PRI_ALIQUOTE_PARZIALI").inserito)

        Nuova("OPE_PUBBLICO")
        Riga(Of frmOggetto)("PRO_OGGETTO", Sub(f) f.Text1.Text = "Scuola")
        ' Label6 is clicked instead of Label3, after the answer returns. Apri is used instead of
        ' Riga because Riga would click Label3.
        Program.Answer(Of frmParzializzazioni)(Sub(f) Program.Later(f, Sub() Program.Click(f.Label6)))
        Apri("PRO_ALIQUOTE_PARZIALI")
        ' The subject confirmed just before marked the session modified, and the cancelled dialog
        ' must not clear that flag.
        Assert.True(sessione_modificata)
    End Sub
End Class
