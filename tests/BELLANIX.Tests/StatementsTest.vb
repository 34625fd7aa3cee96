''' <summary>New job, duplicate, delete, exit: the menus and drops of the main window.</summary>
Public Class StatementsTest
    ''' <summary>
    ''' The answer is queued before the action that opens the frmSiNo question, as every caller here
    ''' does; Label2 is clicked for yes and Label3 for no.
    ''' </summary>
    Friend Shared Sub Rispondi(ByVal si As Boolean)
        Program.Answer(Of frmSiNo)(Sub(f) Program.Click(If(si, f.Label2, f.Label3)))
    End Sub

    ''' <summary>
    ''' The count is read inside Program.Do, the way these tests touch Lavoro, and handed back
    ''' through the captured variable.
    ''' </summary>
    Private Shared Function Conta() As Integer
        Dim n As Integer
        Program.Do(Sub() n = Lavoro.parcelle.Count)
        Return n
    End Function

    ''' <summary>Lavoro > Nuovo keeps a modified job unless the user gives it up.</summary>
    <Fact>
    Public Sub NewJobAsksFirst()
        ' Crea leaves a modified job holding the summary and one statement, which is why refusing
        ' keeps a count of 2.
        GiudizialiTest.Crea()
        Rispondi(False)
        Program.Do(Sub() Program.Main.NuovoToolStripMenuItem1.PerformClick())
        Assert.Equal(2, Conta())
        ' Answering yes resets the job completely: only the summary is left, with no file name and
        ' the modified flag cleared.
        Rispondi(True)
        Program.Do(Sub() Program.Main.NuovoToolStripMenuItem1.PerformClick())
        Program.Do(Sub()
                       Assert.Equal("R000", Lavoro.parcelle(1).tipo)
                       Assert.Equal(1, Lavoro.parcelle.Count)
                       Assert.Equal("", Lavoro.Nome_file)
                       Assert.False(sessione_modificata)
                   End Sub)
    End Sub

    ''' <summary>Prestazioni > Duplica and the Ctrl-drop of a summary row copy a statement with its values.</summary>
    <Fact>
    Public Sub DuplicateCopiesTheValues()
        Dim p = GiudizialiTest.Crea()
        ' The menu copy adds statement 3, and the Ctrl-drop of summary row "2" adds statement 4,
        ' so both copies are checked below.
        Program.Do(Sub() Program.Main.DuplicaLaPrestazioneCorrenteToolStripMenuItem1.PerformClick())
        Program.Macro("mostra riepilogo")
        Program.Do(Sub()
                       Dim drop As New DragEventArgs(New DataObject(DataFormats.Text, "2"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                       ' CTRL_premuto is private, so it is set by reflection to act like a held
                       ' Ctrl during the drop; the KeyUp below then plays the key's release.
                       GetType(frmTarifa).GetField("CTRL_premuto", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Program.Main, True)
                       GetType(frmTarifa).GetMethod("c1p_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, New Object() {Program.Main.c1p, drop})
                       GetType(frmTarifa).GetMethod("frmTarifa_KeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, New Object() {Program.Main, New KeyEventArgs(Keys.ControlKey)})
                       Esegui_macro("mostra riepilogo")
                       Assert.Equal(4, Lavoro.parcelle.Count)
                       For Each c As clsParcella In {Lavoro.parcelle(3), Lavoro.parcelle(4)}
                           Assert.Equal(5000D, c.eimponibile)
                           Assert.Equal(p.etotale, c.etotale)
                           Assert.Equal(p.prestazioni_giudiziali, c.prestazioni_giudiziali)
                           Assert.Equal(2, c.num_addetti85)
                       Next
                       ' The 15,000 is three statements of 5,000 each: the original and its two
                       ' copies.
                       Assert.Equal(15000D, Lavoro.eImponibile)
                   End Sub)
    End Sub

    ''' <summary>Prestazioni > Elimina, a summary row dropped on the list, then "togli tutto".</summary>
    <Fact>
    Public Sub DeleteOneThenAll()
        GiudizialiTest.Crea()
        ' Two copies make four statements; the third is renamed so that its removal can be told
        ' apart from the removal of any other statement.
        Program.Macro("copia parcella 2")
        Program.Macro("copia parcella 2")
        Program.Do(Sub() Lavoro.parcelle(3).oggetto = "terza")
        Program.Macro("mostra parcella 3")
        Rispondi(True)
        Program.Do(Sub() Program.Main.EliminaLaPrestazioneCorrenteToolStripMenuItem1.PerformClick())
        Assert.Equal(3, Conta())
        Program.Do(Sub() Assert.NotEqual("terza", Lavoro.parcelle(3).oggetto))
        ' Under Mono the sheet's MouseMove clears arg_selezionato while the row is dragged.
        Program.Macro("mostra riepilogo")
        ' Dropping summary row "2" on the list deletes statement 2 once the queued yes is given,
        ' which leaves two statements.
        Rispondi(True)
        Program.Do(Sub()
                       arg_selezionato = 0
                       Dim drop As New DragEventArgs(New DataObject(DataFormats.Text, "2"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                       GetType(frmTarifa).GetMethod("lista_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, New Object() {Program.Main.lista, drop})
                   End Sub)
        Assert.Equal(2, Conta())
        ' "togli tutto" asks nothing here and leaves just the summary, which is made the active
        ' statement.
        Program.Macro("togli tutto")
        Program.Do(Sub()
                       Assert.Equal(1, Lavoro.parcelle.Count)
                       Assert.Equal("R000", Lavoro.parcelle(1).tipo)
                       Assert.Equal(1, Lavoro.parcella_attiva)
                   End Sub)
    End Sub

    ''' <summary>Lavoro > Fine and closing the window ask first when the job is modified; "no" keeps it.</summary>
    <Fact>
    Public Sub ExitAsksWhenModified()
        GiudizialiTest.Crea()
        Dim domande As New List(Of String)
        ' Two answers are queued, one for each exit attempt, and each records the question before
        ' answering no with Label3.
        For i = 1 To 2
            Program.Answer(Of frmSiNo)(Sub(f)
                                          domande.Add(f.Label1.Text)
                                          Program.Click(f.Label3)
                                      End Sub)
        Next
        Program.Do(Sub() Program.Main.FineToolStripMenuItem.PerformClick())
        Program.Do(Sub() Program.Main.Close())
        Assert.Equal({"I dati sono stati modificati. Volete chiudere senza salvare ?", "I dati sono stati modificati. Volete chiudere senza salvare ?"}, domande)
        Program.Do(Sub()
                       ' After two refusals the window is still shown and both statements are
                       ' kept.
                       Assert.True(Program.Main.Visible)
                       Assert.Equal(2, Lavoro.parcelle.Count)
                   End Sub)
    End Sub

    ''' <summary>Lavoro > Fine answered yes ends the program (run apart, since it ends the process).</summary>
    <Fact>
    Public Sub ExitEndsWhenConfirmed()
        Assert.Equal(0, ChildProcess.Run())
    End Sub
End Class
