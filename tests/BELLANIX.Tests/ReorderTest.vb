Public Class ReorderTest
    ''' <summary>A right click on an empty part of the summary opens the table; OK puts the statements in the rows' order.</summary>
    <Fact>
    Public Sub OkReordersTheStatementsAsTheRows()
        Dim before As String = Nothing, after As String = Nothing
        Program.Macro("cancella tutto auto")
        Program.Macro("crea parcella OPE_CTU")
        Program.Macro("inserisci argomento CTU_IMPORTO_RIF auto")
        Program.Macro("crea parcella OPE_MISURA")
        Program.Macro("inserisci argomento MIS_IMPORTO_DELLE_OPERE auto")
        Program.Macro("mostra riepilogo")
        Program.Answer(Of frmReorder)(
            Sub(f)
                For col = 0 To f.c1f.Cols.Count - 1 ' the user moves the last row above the first
                    Dim v = f.c1f(1, col)
                    f.c1f(1, col) = f.c1f(2, col)
                    f.c1f(2, col) = v
                Next
                Program.Click(f.Label3)
            End Sub)
        Program.Do(
            Sub()
                before = Lavoro.parcelle(2).descrizione & "|" & Lavoro.parcelle(3).descrizione
                Dim e As New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)
                For Each m In {"OnMouseMove", "OnMouseDown"}
                    GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main.c1p, {e})
                Next
                after = Lavoro.parcelle(3).descrizione & "|" & Lavoro.parcelle(2).descrizione & " " & Lavoro.parcelle.Count
            End Sub)
        Assert.Equal(before & " 3", after)
    End Sub
End Class
