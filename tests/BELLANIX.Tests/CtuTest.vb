''' <summary>
''' The court expert statement (kind CTU, T_Aggiorna_parcella_CTU), made by the command language and
''' filled through its row dialogs. The first commit has no fee rule for it: the statement shows
''' the value and the kind of appraisal, is printed with the others and saved.
''' </summary>
Public Class CtuTest

    <Fact>
    Public Sub ValueAndKindArePrintedAndReadBack()
        Dim file = TempFile("ctu.tp6"), rtf = TempFile("ctu.rtf")
        Program.Macro("cancella tutto auto")
        Program.Macro("crea parcella OPE_CTU")
        Program.Macro("mostra parcella 2")
        ' Demo mode: the value typed is replaced by a random one.
        Riga(Of frmImpCTU)("CTU_IMPORTO_RIF", Sub(f) f.Text1.Text = "80000")
        Riga(Of frmTipoCTU)("CTU_TIPO_PREST", Sub(f) f._Option1_3.Checked = True)
        Program.Macro("inserisci argomento CTU_SPESE_DM2001")
        Program.Macro("inserisci argomento CTU_4")
        Dim p As clsParcella = Nothing
        Program.Do(Sub() p = Lavoro.parcelle(2))
        Dim valore = p.eImporto_delle_opere
        Assert.InRange(valore, 0.01D, 2500000D)
        Assert.Equal(3, p.tipo_Ctu)

        ' Stampa/Esporta prints the statement after the summary.
        Program.Answer(Of frmPrint)(Sub(f)
                                        f.foglio.Export(rtf, Export.ExportProviders.RtfExportProvider, OutputRange.All, False)
                                        f.tsbChiudi.PerformClick()
                                    End Sub)
        Program.Do(Sub() Program.Main.StampaTuttoToolStripMenuItem.PerformClick())
        Dim text = System.IO.File.ReadAllText(rtf)
        Assert.Contains("Valore del bene o della controversia", text)
        Assert.Contains(Format(valore, "#,##0.00"), text)
        Assert.Contains("(art.11)", text)

        ' Saved and read back, the statement (now of type "CTU") keeps its value, kind and rows.
        Program.Macro("salva tutto """ & file & """")
        Program.Macro("cancella tutto auto")
        Program.Macro("leggi """ & file & """")
        Program.Do(Sub() p = Lavoro.parcelle(2))
        Assert.Equal("CTU", p.tipo)
        Assert.Equal(valore, p.eImporto_delle_opere)
        Assert.Equal(3, p.tipo_Ctu)
        For Each k In {"CTU_IMPORTO_RIF", "CTU_TIPO_PREST", "CTU_SPESE_DM2001", "CTU_4"}
            Assert.True(p.argomenti(k).inserito, k)
        Next
    End Sub
End Class
