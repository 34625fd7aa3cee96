''' <summary>
''' The site safety statement (kind 494, T_Aggiorna_parcella_494), made by the command language and
''' filled through its row dialogs, then saved and read back.
''' </summary>
Public Class SicurezzaTest

    <Fact>
    Public Sub TheFeeFollowsTablesAAndB2AndIsReadBack()
        Dim file = TempFile("494.tp6")
        Lavoro200000()
        Dim p = Metà("OPE_494", "SIC")
        Riga(Of frmClasse)("SIC_CLASSE_E_CATEGORIA", Sub(f) f.Combo1.SelectedIndex = 1) ' I/a
        Riga(Of frmFasi494)("SIC_FASI", Sub(f)
                                            f.Check1(3).Checked = True ' design coordinator
                                            f.Check1(4).Checked = True ' execution coordinator
                                        End Sub)
        Riga(Of frmIntegr494)("SIC_INCREMENTI", Sub(f) f.Check1(0).Checked = True) ' listed building
        Riga(Of frmMagg494)("SIC_MAGGIORAZIONI", Sub(f) f.Check1(3).Checked = True) ' risk of burial or falls
        Program.Macro("inserisci argomento SIC_SPESE_DM2001")
        ' V = 100,000 EUR = 193,627,000 lire; tab.A, class I/a: 193,627,000^-0.362475797 x
        ' 10^3.796119632 + 2.3301 = 8.5287 %, so the whole fee is 8,528.70. Tab.B2: design
        ' coordinator 0.15 x (1 + 15 %) x (1 + 5 %) = 1,544.76, execution coordinator 0.25 x 1.15 x
        ' 1.05 = 2,574.60; together 4,119.36. Expenses on the job total of 200,000 (387,254,000
        ' lire): 15 + 15 x (10^11 - 387,254,000) / 99,950,000,000 = 29.9494 %, 1,233.72: 5,353.08.
        Assert.Equal(100000D, p.eImporto_delle_opere)
        Assert.Equal(8.5287, p.Percentuale)
        Assert.Equal(4119.36D, p.eOnorario_base)
        Assert.Equal(29.9494, p.percentuale_spese_DM2001)
        Assert.Equal(5353.08D, p.eimponibile)

        ' Documented expenses instead: 4,119.36 + 500 = 4,619.36; + 4 % 184.77 = 4,804.13;
        ' + VAT 22 % 1,056.91 = 5,861.04; - 20 % of 4,804.13 = 960.83: 4,900.21.
        Program.Macro("togli argomento SIC_SPESE_DM2001")
        Riga(Of frmSpeDoc)("SIC_SPESE_DOC", Sub(f) f.Text1.Text = "500")
        For Each k In {"SIC_4", "SIC_IVA", "SIC_RITENUTA"}
            Program.Macro("inserisci argomento " & k)
        Next
        Assert.Equal(4619.36D, p.eimponibile)
        Assert.Equal(4900.21D, p.etotale)

        ' Saved and read back, the statement (now of type "494") gives the same sheet.
        Program.Macro("salva tutto """ & file & """")
        Program.Macro("cancella tutto auto")
        Program.Macro("leggi """ & file & """")
        Program.Macro("mostra parcella 2")
        Program.Do(Sub() p = Lavoro.parcelle(2))
        Assert.Equal("494", p.tipo)
        Assert.Equal({0, 0, 0, 1, 1, 1, 1}, {p.Fasi_1, p.Fasi_2, p.Fasi_3, p.Fasi_4, p.Fasi_5, p.Magg_1, p.Magg_4})
        Assert.True(p.argomenti("SIC_SPESE_DOC").inserito)
        Assert.Equal(4619.36D, p.eimponibile)
        Assert.Equal(4900.21D, p.etotale)
    End Sub
End Class
