''' <summary>
''' The statements of kind PROGETTO (DM 4.4.2001), PRIVATI (L.143/1949) and MISURA, made by the
''' command language and filled through their row dialogs' own OK. Each takes 50 % of a job total
''' of 200,000 (in demo mode a typed amount is replaced by a random one, the share of the total is
''' not), that is 100,000 = 193,627,000 lire, the unit the tables are read in.
''' </summary>
Public Class ProgettoPrivatiMisuraTest

    ''' <summary>Class I/a, partial services a) and c), expenses by the DM 4.4.2001 scale.</summary>
    Private Shared Function Progetto() As clsParcella
        Dim p = Metà("OPE_PUBBLICO", "PRO")
        Riga(Of frmClasse)("PRO_CLASSE_E_CATEGORIA", Sub(f) f.Combo1.SelectedIndex = 1)
        Riga(Of frmParzializzazioni)("PRO_ALIQUOTE_PARZIALI", Sub(f)
                                                                   f.Check1(0).Checked = True
                                                                   f.Check1(2).Checked = True
                                                               End Sub)
        Program.Macro("inserisci argomento PRO_SPESE_DM2001")
        Return p
    End Function

    ''' <summary>Class I/a, services a), c) and g) works supervision, art.17 at 10 %, expenses 30 %.</summary>
    Private Shared Function Privati() As clsParcella
        Dim p = Metà("OPE_PRIVATI", "PRI")
        Riga(Of frmClasse)("PRI_CLASSE_E_CATEGORIA", Sub(f) f.Combo1.SelectedIndex = 1)
        Riga(Of frmParziali143)("PRI_ALIQUOTE_PARZIALI", Sub(f)
                                                              For Each i In {0, 2, 7}
                                                                  f.Check1(i).Checked = True
                                                              Next
                                                          End Sub)
        Riga(Of frmArt17)("PRI_ART_17", Sub(f) f.Text1.Text = "10")
        Riga(Of frmSpePerc)("PRI_SPESE_L143", Sub(f) f.HScrollBar1.Value = 3000)
        Return p
    End Function

    ''' <summary>Extensions (+10 %), a class other than 1a (-30 %), expenses 30 %.</summary>
    Private Shared Function Misura() As clsParcella
        Dim p = Metà("OPE_MISURA", "MIS")
        Riga(Of frmTipoMisura)("MIS_TIPO_OPERE", Sub(f)
                                                     f._Option1_2.Checked = True
                                                     f.Check1.Checked = True
                                                 End Sub)
        Riga(Of frmSpePerc)("MIS_SPESE_L143", Sub(f) f.HScrollBar1.Value = 3000)
        Return p
    End Function

    <Fact>
    Public Sub ProgettoFeeFollowsDm2001()
        Lavoro200000()
        Dim p = Progetto()
        Program.Macro("ins iva")
        Program.Macro("mostra parcella 2")
        ' Tab.A, class I/a: 193,627,000 ^ -0.362475797 x 10 ^ 3.796119632 + 2.3301 = 6.1986 + 2.3301
        ' = 8.5287 %. Tab.B column 1: a) 0.09 + c) 0.23 = 0.32. Fee 100,000 x 8.5287 % x 0.32 =
        ' 2,729.18. Expenses 15 + 15 x (1e11 - 193,627,000) / 9.995e10 = 29.9784 %: 818.16, 3,547.34.
        ' INARCASSA 4 % 141.89: 3,689.23; VAT 22 % 811.63: 4,500.86.
        Assert.Equal(100000D, p.eImporto_delle_opere)
        Assert.Equal(8.5287, p.percentuale_prestazione_completa)
        Assert.Equal(2729.18D, p.eonorario_base)
        Assert.Equal(29.9784, p.percentuale_spese_DM2001)
        Assert.Equal(3547.34D, p.eimponibile)
        Assert.Equal(4500.86D, p.etotale)
    End Sub

    <Fact>
    Public Sub PrivatiFeeFollowsL143()
        Lavoro200000()
        Dim p = Privati()
        ' Tab.A, class I/a, between 150,000 (6.7454 %) and 200,000 (6.1322 %) thousand lire:
        ' 6.7454 - 0.6132 x 43,627 / 50,000 = 6.2104 %. Tab.B column 1: a) 0.10 + c) 0.25 + g) 0.25
        ' = 0.60. Fee 100,000 x 6.2104 % x 0.60 = 3,726.24; art.17 on the works supervision share
        ' 100,000 x 6.2104 % x 0.25 = 1,552.60 x 10 % = 155.26: 3,881.50; expenses 30 % 1,164.45:
        ' 5,045.95.
        Assert.Equal(6.2104, p.percentuale_prestazione_completa)
        Assert.True(p.argomenti("PRI_ART_17").inserito, String.Join("|", Program.Messages))
        Assert.Equal(3726.24D, p.eonorario_base)
        Assert.Equal(5045.95D, p.eimponibile)
        ' Art.21 on items a) and b) of the same Tab.B: 100,000 x 6.2104 % x a) 0.10 = 621.04 x 10 %.
        Riga(Of frmArt21)("PRI_ART_21", Sub(f) f.Text1.Text = "10")
        Assert.Contains("621,04 x 10 % = ", Foglio())
    End Sub

    <Fact>
    Public Sub MisuraFeeFollowsTheScaleAndKeepsATypedAmount()
        Lavoro200000()
        Dim p = Misura()
        ' Lire 5e6 x 1.83965 % + 15e6 x 1.68635 % + 30e6 x 1.53304 % + 50e6 x 1.22643 % + 93,627,000
        ' x 1.07313 % = 91,982.50 + 252,952.50 + 459,912 + 613,215 + 1,004,739.43 = 2,422,801.43
        ' lire = 1,251.27. +10 % 125.13: 1,376.40; -30 % 412.92: 963.48; expenses 30 % 289.04:
        ' 1,252.52.
        Assert.Equal(1251.27D, p.eContabilità)
        Assert.Equal(1252.52D, p.eimponibile)
        ' An amount typed instead of the share is kept, though the job has a total.
        Riga(Of frmImporto)("MIS_IMPORTO_DELLE_OPERE", Sub(f)
                                                           f.text2.BackColor = f.BackColor
                                                           f.Text1.Text = "1000"
                                                       End Sub)
        Assert.Equal(0.0, p.Percentuale_Importo_Linkato)
        Assert.NotEqual(0D, p.eImporto_delle_opere)
        Assert.True(p.eimponibile > 0)
        ' Enter on a typed expression works it out, keeps the expression for f() and confirms.
        Program.Answer(Of frmImporto)(Sub(f)
                                          f.text2.BackColor = f.BackColor
                                          f.Text1.BackColor = Color.White
                                          f.Text1.Text = "500+500"
                                          Program.Later(f, Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyPressEventArgs(ChrW(13))}))
                                      End Sub)
        Apri("MIS_IMPORTO_DELLE_OPERE")
        Assert.Equal("500+500", p.Formula_delle_opere)
    End Sub

    <Fact>
    Public Sub SavedAndReadBackWithTheirRowsAndValues()
        Dim file = TempFile("kinds.tp6")
        Lavoro200000()
        Progetto()
        Privati()
        Program.Macro("inserisci argomento PRI_INCARICO_PARZIALE")
        Misura()
        Dim stato = Function() As String
                        Dim s = ""
                        Program.Do(Sub()
                                       For i = 2 To Lavoro.parcelle.Count
                                           Dim p As clsParcella = Lavoro.parcelle(i)
                                           Esegui_macro("mostra parcella " & i)
                                           s &= Replace(p.tipo, "OPE_", "") & " " & p.eimponibile & " " & p.percentuale_spese_L143 & ":"
                                           For Each a As clsArgomento In p.argomenti
                                               If a.inserito Then s &= " " & a.Key
                                           Next
                                           s &= vbLf
                                       Next
                                   End Sub)
                        Return s
                    End Function
        Dim saved = stato()
        ' Privati: 3,726.24 + 25 % for the partial assignment (services 0.60 <= 0.8) 931.56 + art.17
        ' 155.26 = 4,813.06, + expenses 30 % 1,443.92 = 6,256.98.
        Assert.Equal("PROGETTO 3547,34 0: PRO_IMPORTO_DELLE_OPERE PRO_CLASSE_E_CATEGORIA PRO_ALIQUOTE_PARZIALI PRO_SPESE_DM2001" & vbLf &
                     "PRIVATI 6256,98 30: PRI_IMPORTO_DELLE_OPERE PRI_CLASSE_E_CATEGORIA PRI_ALIQUOTE_PARZIALI PRI_INCARICO_PARZIALE PRI_ART_17 PRI_SPESE_L143" & vbLf &
                     "MISURA 1252,52 30: MIS_IMPORTO_DELLE_OPERE MIS_TIPO_OPERE MIS_SPESE_L143" & vbLf, saved)
        Program.Macro("salva tutto """ & file & """")
        Program.Macro("cancella tutto auto")
        Program.Macro("leggi """ & file & """")
        Assert.Equal(saved, stato())
        ' VAT and INARCASSA go on every statement, whatever name the file gave its kind.
        Program.Macro("ins iva")
        Program.Do(Sub() Assert.True(Lavoro.parcelle(3).argomenti("PRI_IVA").inserito))
    End Sub
End Class
