''' <summary>
''' The summary (statement 1) and what it starts: the general job data heading every sheet, VAT and
''' contributions on every statement, the totals of all statements.
''' </summary>
Public Class SummaryTest

    ''' <summary>A statement of the given kind with one row on it.</summary>
    Private Shared Sub Parcella(ByVal kind As String, ByVal row As String)
        Program.Macro("crea parcella " & kind)
        Program.Macro("inserisci argomento " & row)
    End Sub

    ''' <summary>A right click on a list item, which opens it as a double-click does.</summary>
    Private Shared Sub DestroSullaLista(ByVal key As String)
        Program.Do(Sub() Handler("lista_MouseDown", Program.Main.lista, Mouse(Voce(key).Position + New Size(5, 5), MouseButtons.Right)))
    End Sub

    ''' <summary>
    ''' Double-click "Dati generali opera": the data head the summary and every statement; a right
    ''' click on the first summary row opens them again.
    ''' </summary>
    <Fact>
    Public Sub TheListAndTheFirstSummaryRowOpenTheGeneralData()
        Program.Macro("cancella tutto auto")
        Parcella("OPE_GIUDIZIALI", "GIU_4")
        Program.Macro("mostra riepilogo")
        Program.Answer(Of frmSessioneV5)(Sub(f)
                                             f.txtCli_denominazione.Text = "Comune di Prova"
                                             f.txtOpe_denominazione.Text = "Ponte sul Po"
                                             f.txtOpe_indirizzo.Text = "Via Roma 10"
                                             f.txtOpe_citta.Text = "Roccabella"
                                             f.txtOpe_provincia.Text = "RM"
                                             Program.Click(f.Label3)
                                         End Sub)
        ' The second click of a double-click, the first one just before.
        Program.Do(Sub()
                       Campo("ora2", CLng(Environment.TickCount))
                       Handler("lista_MouseDown", Program.Main.lista, Mouse(Voce("OPE_OGGETTO").Position + New Size(5, 5), MouseButtons.Left))
                   End Sub)
        Assert.Contains("Comune di Prova", Foglio())
        Program.Macro("mostra parcella 2")
        Dim s = Foglio()
        Assert.Contains("Ponte sul Po", s)
        Assert.Contains("Via Roma 10, Roccabella (RM)", s)

        Program.Macro("mostra riepilogo")
        Program.Answer(Of frmSessioneV5)(Sub(f)
                                             Assert.Equal("Comune di Prova", f.txtCli_denominazione.Text)
                                             f.txtCli_denominazione.Text = "Comune di Roccabella"
                                             Program.Click(f.Label3)
                                         End Sub)
        Dim quadro = Maniglie(Color.Yellow).Single()
        Program.Do(Sub() Premi(quadro, MouseButtons.Right))
        Assert.Contains("Comune di Roccabella", Foglio())
    End Sub

    ''' <summary>
    ''' "Iva e contrib." puts VAT and INARCASSA on every statement of the kinds it serves, under
    ''' either name a kind has (as made, as read from a file); the INARCASSA row puts it back.
    ''' </summary>
    <Fact>
    Public Sub VatAndContributionsGoOnEveryStatement()
        Dim file = TempFile("iva.tp6")
        Program.Macro("cancella tutto auto")
        Parcella("OPE_PUBBLICO", "PRO_4")
        Parcella("OPE_PRIVATI", "PRI_4")
        Parcella("OPE_GIUDIZIALI", "GIU_4")
        Parcella("OPE_MISURA", "MIS_4")
        Parcella("OPE_494", "SIC_4")
        Parcella("OPE_CTU", "CTU_4")
        Program.Macro("salva tutto """ & file & """")
        Program.Macro("cancella tutto auto")
        Program.Macro("leggi """ & file & """")
        Parcella("OPE_PRIVATI", "PRI_4")
        Parcella("OPE_GIUDIZIALI", "GIU_4")
        Parcella("OPE_GARA", "GAR_4 auto")
        Program.Macro("mostra riepilogo")
        Program.Messages.Clear()
        DestroSullaLista("OPE_IVA_CONTRIB")
        Assert.Contains("frmMsg: Inserita Iva e Inarcassa in tutte le prestazioni", Program.Messages)
        Program.Do(Sub()
                       Assert.Equal({"PROGETTO", "PRIVATI", "GIUDIZIALI", "MISURA", "494", "CTU", "OPE_PRIVATI", "OPE_GIUDIZIALI", "OPE_GARA"}, Enumerable.Range(2, 9).Select(Function(i) CStr(Lavoro.parcelle(i).tipo)))
                       For i = 2 To 10
                           Dim prefix = Left(Lavoro.parcelle(i).argomenti(1).Key, 4)
                           Assert.True(Lavoro.parcelle(i).argomenti(prefix & "IVA").inserito, prefix & i)
                           Assert.True(Lavoro.parcelle(i).argomenti(prefix & "INARCASSA").inserito, prefix & i)
                       Next
                   End Sub)
        Program.Macro("mostra parcella 9")
        Program.Macro("togli argomento GIU_INARCASSA")
        DestroSullaLista("GIU_INARCASSA")
        Program.Do(Sub() Assert.True(Lavoro.parcelle(9).argomenti("GIU_INARCASSA").inserito))
    End Sub

    ''' <summary>A judicial statement as the program computes it: V 100,000 (P 13 %), class 3 at 0.75
    ''' (G 1.15) and the given services of group 2.</summary>
    Private Shared Sub Giudiziale(ByVal oggetto As String, ByVal ParamArray servizi() As Integer)
        Program.Macro("crea parcella OPE_GIUDIZIALI")
        Program.Do(Sub()
                       Dim p = Lavoro.parcelle(Lavoro.parcelle.Count)
                       p.oggetto = oggetto
                       p.eImporto_delle_opere = 100000
                       p.Classe_giudiziale = 3
                       p.G_min = 0.7
                       p.G_max = 1.3
                       p.Complessità_giudiziale = 0.75
                       For Each s In servizi
                           p.prestazioni_giudiziali(s) = True
                       Next
                       For Each k In {"GIU_OGGETTO", "GIU_IMPORTO_DELLE_OPERE", "GIU_CATEGORIA", "GIU_COMPLESSITA", "GIU_PREST02"}
                           p.argomenti(k).inserito = True
                       Next
                   End Sub)
        Program.Macro("mostra parcella attiva")
    End Sub

    ''' <summary>
    ''' Back to the summary: an empty statement goes, the others are listed with their fees and
    ''' the total, which is kept; each green handle is its statement and opens it.
    ''' </summary>
    <Fact>
    Public Sub TheSummaryTotalsEveryStatement()
        Program.Macro("cancella tutto auto")
        ' 100,000 x 13 % x 1.15 x (0.04 + 0.08) = 1,794.00 and x 0.04 = 598.00.
        Giudiziale("Perizia A", 4, 5)
        Program.Macro("crea parcella OPE_GIUDIZIALI")
        Giudiziale("Perizia B", 4)
        Program.Do(Sub() Program.Main.TornaAlRiepilogoToolStripMenuItem.PerformClick())
        Program.Do(Sub()
                       Assert.Equal(3, Lavoro.parcelle.Count)
                       Assert.Equal(2392D, Lavoro.eImponibile)
                   End Sub)
        Dim righe = Foglio().Split({vbCrLf}, StringSplitOptions.None)
        For Each r In {"{Perizia A}\tab {  \u8364?}\tab {1.794,00}", "{Perizia B}\tab {  \u8364?}\tab {598,00}", "{Totale}\tab {  \u8364?}\tab {2.392,00}"}
            Assert.Contains(righe, Function(x) x.EndsWith(r & "\par"))
        Next

        Dim quadri = Maniglie(Color.LightGreen)
        Program.Do(Sub()
                       Assert.Equal({2, 3}, quadri.Select(Function(q)
                                                              Handler("c1p_MouseMove", Program.Main.c1p, Mouse(q))
                                                              Return arg_selezionato
                                                          End Function))
                       Premi(quadri(1), MouseButtons.Right)
                       Assert.Equal(3, Lavoro.parcella_attiva)
                       Assert.Equal("Perizia B", Lavoro.parcelle(3).oggetto)
                   End Sub)
    End Sub
End Class
