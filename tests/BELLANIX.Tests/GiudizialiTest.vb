''' <summary>
''' The DM 140/2012 statement (T_Aggiorna_parcella_giudiziali), built as a user builds it: the command
''' language and the row dialogs' own OK.
''' </summary>
Public Class GiudizialiTest

    ''' <summary>Puts a row on the sheet, as dragging it there does.</summary>
    Private Shared Sub Inserisci(ByVal chiave As String)
        Program.Macro("inserisci argomento """ & chiave & """")
    End Sub

    ''' <summary>Ticks the services of one group in frmPrestDorberel, with two site staff for 85.</summary>
    Private Shared Sub Prestazioni(ByVal chiave As String, ByVal ParamArray servizi() As Integer)
        Riga(Of frmPrestDorberel)(chiave, Sub(f)
                                              For Each c As Control In f.FlowLayoutPanel1.Controls
                                                  If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = servizi.Contains(CInt(c.Tag))
                                                  If c.Name = "txt85" Then c.Text = "2"
                                              Next
                                          End Sub)
    End Sub

    ''' <summary>
    ''' Statement 2: 50 % of a job total of 200,000, class 3 (RESIDENZA, 0.7 to 1.3) at 0.75,
    ''' services QaII.01, QaII.02 and two operative directors, 216 of expenses.
    ''' </summary>
    Friend Shared Function Crea() As clsParcella
        Lavoro200000()
        Dim p = Metà("OPE_GIUDIZIALI", "GIU")
        Riga(Of frmZ1)("GIU_CATEGORIA", Sub(f) f.Combo1.Text = "  3 RESIDENZA")
        Riga(Of frmComplessita)("GIU_COMPLESSITA", Sub(f) f.HScrollBar1.Value = 750)
        Prestazioni("GIU_PREST02", 4, 5)
        Prestazioni("GIU_PREST10", 85)
        Program.Do(Sub()
                       p.eSpese_documentate = 216
                       p.argomenti("GIU_SPESE_DOC").vuoto = False
                   End Sub)
        Inserisci("GIU_SPESE_DOC")
        Return p
    End Function

    <Fact>
    Public Sub TheFeeFollowsDm140()
        Dim p = Crea()
        Inserisci("GIU_4")
        Inserisci("GIU_RITENUTA")
        ' The list's IVA row: VAT and INARCASSA on every statement, then the summary.
        Program.Macro("ins iva")
        Program.Macro("mostra parcella 2")
        ' V = 200,000 x 50 % = 100,000; V^0.4 = 10^2 = 100, so P = 0.03 + 10 / 100 = 13 %.
        ' G = 0.7 + (1.3 - 0.7) x 0.75 = 1.15. Q: 0.04 + 0.08 + 2 x 0.1 = 0.32.
        ' CP = 100,000 x 0.13 x 1.15 x 0.32 = 4,784.00, of which QaII 0.12 -> 1,794.00 and
        ' QcI 0.2 -> 2,990.00; + expenses 216 = 5,000.00; + 4 % 200 = 5,200.00; + INARCASSA
        ' 4 % 208 = 5,408.00; + VAT 22 % 1,189.76 = 6,597.76; - 20 % of 5,200 = 1,040: 5,557.76.
        Assert.Equal(100000D, p.eImporto_delle_opere)
        Assert.Equal(13.0, p.P)
        Assert.Equal(1794D, p.eImponibile_suddiviso(2))
        Assert.Equal(2990D, p.eImponibile_suddiviso(10))
        Assert.Equal(5000D, p.eimponibile)
        Assert.Equal(1189.76D, p.eIva)
        Assert.Equal(5557.76D, p.etotale)
        ' The summary carries the statement's taxable amount.
        Program.Macro("mostra riepilogo")
        Program.Do(Sub() Assert.Equal(5000D, Lavoro.eImponibile))
    End Sub

    <Fact>
    Public Sub PartialLinkedAndIncompatibleServices()
        Dim p = Crea()
        ' Partial value 25,000, P still that of 100,000: 25,000 x 0.13 x 1.15 x 0.32 = 1,196.00.
        Program.Do(Sub()
                       p.eImporto_parziale = 25000
                       p.argomenti("GIU_IMPORTO_PARZIALE").vuoto = False
                   End Sub)
        Inserisci("GIU_IMPORTO_PARZIALE")
        Assert.Equal(1196D + 216D, p.eimponibile)
        ' A partial value above the whole is refused and its row taken off.
        Program.Do(Sub() p.eImporto_parziale = 150000)
        Program.Macro("mostra parcella attiva")
        Assert.Contains(Program.Messages, Function(m) m.Contains("non può superare il totale"))
        Assert.False(p.argomenti("GIU_IMPORTO_PARZIALE").inserito)
        Assert.Equal(4784D + 216D, p.eimponibile)

        ' Linked: a total of 400,000 gives V = 200,000, V^0.4 = 100 x 2^0.4 = 131.9508,
        ' P = 3 + 1000 / 131.9508 = 10.5786 %; CP = 200,000 x 0.105786 x 1.15 x 0.32 = 7,785.85.
        Program.Do(Sub() Lavoro.eImporto_delle_opere = 400000)
        Program.Macro("mostra parcella attiva")
        Assert.Equal(200000D, p.eImporto_delle_opere)
        Assert.Equal(10.5786, p.P)
        Assert.Equal(7785.85D + 216D, p.eimponibile)

        ' QaIII.01 has no Q for buildings: it is taken off with a warning, and so is its empty group.
        Prestazioni("GIU_PREST03", 7)
        Assert.Contains(Program.Messages, Function(m) m.Contains("non sono compatibili"))
        Assert.False(p.prestazioni_giudiziali(7))
        Assert.False(p.argomenti("GIU_PREST03").inserito)
        Assert.Equal(7785.85D + 216D, p.eimponibile)

        ' An emptied staff count counts as one.
        Riga(Of frmPrestDorberel)("GIU_PREST10", Sub(f) f.FlowLayoutPanel1.Controls("txt85").Text = "")
        Assert.Equal(1, p.num_addetti85)
    End Sub

End Class
