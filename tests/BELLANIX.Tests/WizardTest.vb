''' <summary>Integrated-design wizard, extract by phase, engagement letter.</summary>
Public Class WizardTest
    ''' <summary>
    ''' The types of every statement after the summary are joined with spaces, and Trim drops the
    ''' trailing one; the result is "" when only the summary exists.
    ''' </summary>
    Private Shared Function Tipi() As String
        Dim t As String = ""
        Program.Do(Sub()
                       For i = 2 To Lavoro.parcelle.Count
                           t &= Lavoro.parcelle(i).tipo & " "
                       Next
                   End Sub)
        Return Trim(t)
    End Function

    ''' <summary>
    ''' A job with its works amount and a statement already made, then the wizard of the kind
    ''' (pubblico, privati) run to its end; the main class with an integrative service of the final
    ''' design ticked, the next step left with another class and no amount.
    ''' </summary>
    Private Shared Sub Coordinata(Optional ByVal kind As String = "pubblico")
        ' The job starts with a works amount of 1,000,000 and its object row marked as inserted,
        ' before the wizard runs.
        Program.Macro("cancella tutto auto")
        Program.Do(Sub()
                       Lavoro.eImporto_delle_opere = 1000000
                       Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito = True
                   End Sub)
        ' The judicial statement made here does not survive the wizard: the expected types below
        ' no longer include it.
        Program.Macro("crea parcella OPE_GIUDIZIALI")
        ' Phases from the final design on: the preliminary design is left out.
        Program.Answer(Of frmPROINT00)(Sub(f)
                                           Program.Click(f._Label1_4)
                                           f._Check1_0.Checked = False
                                           Program.Click(f.Label3)
                                       End Sub)
        ' The first class dialog gives "Scuola", which becomes the object of statement 3. It also
        ' picks class item 1 and ticks the first child of node KPREINT20, which shows up later as
        ' Inte_P on statement 2.
        Program.Answer(Of frmPROINT01)(Sub(f)
                                           f.Combo2.Text = "Scuola"
                                           f.Combo1.Text = f.Combo1.Items(1).ToString()
                                           f.tw1.Nodes("KPREINT20").Nodes(0).Checked = True
                                           Program.Click(f.Label3)
                                       End Sub)
        ' The second pass of the same dialog sets class item 6 and no amount, giving the next
        ' step.
        Program.Answer(Of frmPROINT01)(Sub(f)
                                           f.Combo1.Text = f.Combo1.Items(6).ToString()
                                           Program.Click(f.Label3)
                                       End Sub)
        Program.Answer(Of frmPROINT02)(Sub(f)
                                           f._Check1_2.Checked = True
                                           Program.Click(f.Label3)
                                       End Sub)
        ' The wizard answers the queued dialogs in the order in which they open, so the Answer
        ' calls above must keep this order.
        Program.Macro("crea coordinata " & kind)
    End Sub

    <Fact>
    Public Sub TheWizardReplacesTheStatementsWithTheIntegratedOnes()
        Coordinata()
        ' The result is the coordination statement, the class statement, then OPE_MISURA and
        ' OPE_494 statements, and the judicial statement is gone.
        Assert.Equal("PROGETTO PROGETTO OPE_MISURA OPE_494", Tipi())
        Program.Do(Sub()
                       Assert.Equal("IDEAZIONE E COORDINAMENTO GENERALE", Lavoro.parcelle(2).oggetto)
                       Assert.Equal("Scuola", Lavoro.parcelle(3).oggetto)
                       ' The phase flags follow the choice made in frmPROINT00: Parz_C is set and
                       ' Parz_A is left at 0.
                       Assert.True(Lavoro.parcelle(2).Parz_C = 1 And Lavoro.parcelle(2).Parz_A = 0)
                       Assert.True(Lavoro.parcelle(2).eimponibile > 0)
                       Assert.True(Lavoro.parcelle(2).Inte_P = 1 And Lavoro.parcelle(2).argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito)
                       ' The safety statement names the main class, whose rate it uses.
                       Assert.Equal(Lavoro.parcelle(2).Descrizione_classe_categoria, Lavoro.parcelle(5).Descrizione_classe_categoria)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ThePrivateWizardKeepsTheWorksDirection()
        Coordinata("privati")
        ' With "privati" the first two statements are of type OPE_PRIVATI instead of PROGETTO,
        ' while the last two stay the same.
        Assert.Equal("OPE_PRIVATI OPE_PRIVATI OPE_MISURA OPE_494", Tipi())
        Program.Do(Sub() Assert.Equal(Lavoro.parcelle(2).Descrizione_classe_categoria, Lavoro.parcelle(5).Descrizione_classe_categoria))
        Program.Macro("mostra parcella 3")
        Assert.Contains("g) Direzione lavori", Foglio())
    End Sub

    <Fact>
    Public Sub ExtractByPhaseKeepsTheChosenPhases()
        Coordinata()
        ' The phase choice is queued before the drop that opens frmCategorieOpere; Check1_2 picks
        ' the phase kept.
        Program.Answer(Of frmCategorieOpere)(Sub(f)
                                                 f._Check1_2.Checked = True
                                                 Program.Click(f.Label3)
                                             End Sub)
        ' The summary takes the drop of OPE_WIZ_ESTRAI_PER_FASI.
        Program.Do(Sub()
                       Dim drop As New DragEventArgs(New DataObject(DataFormats.Text, "OPE_WIZ_ESTRAI_PER_FASI"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                       ' c1p_DragDrop is private, so it is invoked by reflection with the list key
                       ' as the dropped text.
                       GetType(frmTarifa).GetMethod("c1p_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, New Object() {Program.Main.c1p, drop})
                   End Sub)
        ' Only the two design statements remain: OPE_MISURA and OPE_494 are removed, matching
        ' "eliminate : 2" and the cleared Parz_F.
        Assert.Equal("PROGETTO PROGETTO", Tipi())
        Program.Do(Sub()
                       Assert.Contains("eliminate : 2", Global.BELLANIX.My.MyProject.Forms.frmMsg.Label1.Text)
                       Assert.True(Lavoro.parcelle(2).Parz_C = 1 And Lavoro.parcelle(2).Parz_F = 0)
                       ' Its integrative service p) is kept with the final design, and marked.
                       Assert.True(Lavoro.parcelle(2).Inte_P = 1 And Lavoro.parcelle(2).argomenti("PRO_ALIQUOTE_INTEGRATIVE").inserito)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheLetterIsFilledWithTheJobData()
        GiudizialiTest.Crea() ' a fee of 5,000 on a job of 200,000
        ' The client, the professional and the city are set directly on Lavoro so that they can be
        ' found in the generated letter.
        Program.Do(Sub()
                       Lavoro.Cliente.denominazione = "Mario Rossi"
                       Lavoro.Professionista.denominazione = "Ing. Anna Bianchi"
                       Lavoro.città = "Pavia"
                   End Sub)
        Program.Macro("mostra riepilogo")
        Program.Macro("mostra riepilogo CNI") ' looked at first, it leaves the job's fee as it is
        Dim lettera = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Disciplinare compilato.txt")
        ' The letter is deleted first, so reading it afterwards proves this run wrote it.
        File.Delete(lettera)
        Program.Answer(Of frmDisciplinare2)(Sub(f) Program.Click(f.Label3))
        Program.Macro("crea disciplinare")
        Dim testo = File.ReadAllText(lettera)
        Assert.Contains("Mario Rossi, in qualità", testo)
        Assert.Contains("Ing. Anna Bianchi, iscritto", testo)
        Assert.Contains("Comune di Pavia", testo)
        ' Amounts are written with a dot as the thousands separator, and the fee is also given in
        ' words.
        Assert.Contains("euro 200.000;", testo)
        Assert.Contains("euro 5.000 (cinquemila/00)", testo)
        Assert.DoesNotContain("[inserire", testo)
        ' The letter is shown in a form titled with its path; that form is closed so it does not
        ' stay open for the tests that follow.
        Program.Do(Sub() Application.OpenForms.Cast(Of Form).Last(Function(f) f.Text = lettera).Close())
    End Sub
End Class
