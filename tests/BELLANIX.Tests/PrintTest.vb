Public Class PrintTest
    ''' <summary>Stampa/Esporta shows every statement in frmPrint, whose PDF and Word buttons export them to the file named;
    ''' "dividi per fasi" shows its table there too.</summary>
    <Fact>
    Public Sub PrintingShowsTheStatementsAndExportsThem()
        Dim pdf = TempFile("stampa.pdf"), rtf = TempFile("stampa.rtf")
        Program.Macro("cancella tutto auto")
        Program.Macro("crea parcella OPE_MISURA")
        Program.Macro("inserisci argomento MIS_IMPORTO_DELLE_OPERE auto")
        Program.Macro("crea parcella OPE_GARA") ' empty: left out, and removed
        Program.Macro("mostra parcella 2")
        Dim maniglia = Function() Lavoro.parcelle(2).argomenti("MIS_IMPORTO_DELLE_OPERE").minP & "/" & Lavoro.parcelle(2).argomenti("MIS_IMPORTO_DELLE_OPERE").minY
        Dim sulFoglio As String = Nothing
        Program.Do(Sub() sulFoglio = maniglia())
        Program.Answer(Of frmPrint)(
            Sub(f)
                ' Each button asks for the file, writes it and tries to open it (no viewer here).
                Program.AnswerFile(f.sfd1, pdf)
                f.tsbPdf.PerformClick()
                Program.AnswerFile(f.sfd1, rtf)
                f.tsbWord.PerformClick()
                f.tsbChiudi.PerformClick()
            End Sub)
        Program.Do(Sub()
                       Program.Main.StampaTuttoToolStripMenuItem.PerformClick()
                       Assert.InRange(Lavoro.parcella_attiva, 1, Lavoro.parcelle.Count)
                       Assert.Equal(sulFoglio, maniglia()) ' the yellow handles stay where the sheet on screen has them
                   End Sub)
        Assert.StartsWith("%PDF", File.ReadAllText(pdf))
        Dim text = File.ReadAllText(rtf)
        Assert.Contains("RIEPILOGO DEGLI ONORARI", text)
        Assert.Contains("Importo delle opere utilizzato per il calcolo", text)

        ' "dividi per fasi" shows its own table in frmPrint.
        Program.Answer(Of frmPrint)(Sub(f)
                                        f.foglio.Export(rtf, Export.ExportProviders.RtfExportProvider, OutputRange.All, False)
                                        f.tsbChiudi.PerformClick()
                                    End Sub)
        Program.Macro("dividi per fasi")
        Assert.Contains("PROVA", File.ReadAllText(rtf))
    End Sub
End Class
