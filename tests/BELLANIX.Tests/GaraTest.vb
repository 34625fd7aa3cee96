''' <summary>
''' The DM 143/2013 statement (kind GARA, T_Aggiorna_parcella_gara), made by the command language
''' and filled through its row dialogs.
''' </summary>
Public Class GaraTest

    ''' <summary>Picks the work class in frmZ1_Opere_Gara (the combo lists them from 1).</summary>
    Private Shared Sub Categoria(ByVal classe As Integer)
        Riga(Of frmZ1_Opere_Gara)("GAR_CATEGORIA", Sub(f) f.Combo1.SelectedIndex = classe - 1)
    End Sub

    ''' <summary>Ticks services of one group in frmZ2_Prest_Gara; every staff count is 2.</summary>
    Private Shared Sub Prestazioni(ByVal chiave As String, ByVal ParamArray servizi() As Integer)
        Riga(Of frmZ2_Prest_Gara)(chiave, Sub(f)
                                              For Each c As Control In f.FlowLayoutPanel1.Controls
                                                  If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = servizi.Contains(CInt(c.Tag))
                                                  If TypeOf c Is TextBox Then c.Text = "2"
                                              Next
                                          End Sub)
    End Sub

    <Fact>
    Public Sub TheFeeFollowsDm143()
        Lavoro200000()
        Dim p = Metà("OPE_GARA", "GAR")
        Categoria(1) ' E.01, G = 0.65
        Prestazioni("GAR_PREST06", 26, 27)
        Prestazioni("GAR_PREST09", 106) ' per director of works: the count box goes with it
        Riga(Of frmSpeDoc)("GAR_SPESE_DOC", Sub(f) f.Text1.Text = "155")
        Program.Macro("inserisci argomento GAR_4")
        Program.Macro("inserisci argomento GAR_RITENUTA")
        Apri("GAR_IVA") ' "ins iva": VAT and INARCASSA, then the summary
        Program.Macro("mostra parcella 2")
        ' V = 100,000, P = 0.03 + 10 / 100,000^0.4 = 13 %. Q (building column): QbI.01 0.09 +
        ' QbI.02 0.01 + QcI.05 0.01 x 2 directors = 0.12. CP = 100,000 x 13 % x 0.65 x 0.12 =
        ' 1,014.00; + expenses 155 = 1,169.00; + 4 % 46.76 = 1,215.76; + INARCASSA 4 % 48.63 =
        ' 1,264.39; + VAT 22 % 278.17 = 1,542.56; - 20 % of 1,215.76 = 243.15: 1,299.41.
        Assert.Equal(13.0, p.P)
        Assert.Equal(2, p.num_addetti84)
        Assert.Equal(1169D, p.eimponibile)
        Assert.Equal(48.63D, p.eInarcassa)
        Assert.Equal(278.17D, p.eIva)
        Assert.Equal(1299.41D, p.etotale)

        ' A class of plants (IA.01, G = 0.75) keeps the services, which have the same shares in
        ' its column: 100,000 x 13 % x 0.75 x 0.12 = 1,170.00, + 155.
        Program.Messages.Clear()
        Categoria(148)
        Assert.DoesNotContain(Program.Messages, Function(m) m.Contains("non sono compatibili"))
        Assert.True(p.argomenti("GAR_PREST06").inserito)
        Assert.Equal(1325D, p.eimponibile)

        ' A hydraulic class (D.02, G = 0.45) has its column of shares: QbI.01 0.07 + QbI.02 0.01 +
        ' QcI.05 0.01 x 2 = 0.10; 100,000 x 13 % x 0.45 x 0.10 = 585.00, + 155.
        Categoria(225)
        Assert.Equal(740D, p.eimponibile)
    End Sub

    ''' <summary>The CNI summary lists every statement of a job, GARA or not.</summary>
    <Fact>
    Public Sub CniSummaryListsTheStatements()
        Dim rtf = TempFile("cni.rtf")
        Program.Macro("cancella tutto auto")
        Program.Do(Sub()
                       Lavoro.eImporto_delle_opere = 200000
                       Lavoro.Denominazione_lavoro = "Scuola media"
                   End Sub)
        Program.Macro("crea parcella OPE_494")
        Program.Macro("inserisci argomento SIC_IVA")
        Program.Do(Sub() Lavoro.parcelle(2).eImporto_delle_opere = 60000)
        Program.Macro("crea parcella OPE_GARA")
        Program.Do(Sub() Lavoro.parcelle(3).eImporto_delle_opere = 150000)
        Categoria(18) ' E.04, G = 1.2
        Program.Answer(Of frmPrint)(Sub(f)
                                        f.foglio.Export(rtf, Export.ExportProviders.RtfExportProvider, OutputRange.All, False)
                                        f.tsbChiudi.PerformClick()
                                    End Sub)
        Program.Macro("mostra riepilogo CNI")
        Dim text = File.ReadAllText(rtf)
        Assert.Contains("Scuola media", text)
        Assert.Contains("200.000,00", text)
        Assert.Contains("E.04", text)
        Assert.Contains("150.000,00", text)
        Assert.Contains("60.000,00", text)
    End Sub
End Class
