''' <summary>Save and open, save the current statement alone, autosave and recovery, the recent files.</summary>
Public Class JobFileTest

    ''' <summary>The judicial statement with a two-line subject and its references (with an "&amp;").</summary>
    Private Shared Function Crea() As clsParcella
        Dim p = GiudizialiTest.Crea()
        Program.Do(Sub()
                       p.oggetto = "Perizia" & vbCrLf & "sul ponte"
                       p.riferimenti = "Tribunale di Pavia & Lodi, R.G. 12/2024"
                       p.argomenti("GIU_OGGETTO").Vuoto = False
                       p.argomenti("GIU_RIFERIMENTI").Vuoto = False
                   End Sub)
        Program.Macro("inserisci argomento ""GIU_OGGETTO""")
        Program.Macro("inserisci argomento ""GIU_RIFERIMENTI""")
        Return p
    End Function

    Private Shared Function Conta(ByVal f As String) As Integer
        Return File.ReadAllText(f).Split({"<parcella "}, StringSplitOptions.None).Length - 1
    End Function

    Private Shared Sub Avvia(ByVal recupera As Boolean)
        Program.Macro("cancella tutto auto") ' a fresh process: nothing modified
        StatementsTest.Rispondi(recupera)
        Program.Do(Sub() GetType(frmTarifa).GetMethod("frmTarifa_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, {Program.Main, EventArgs.Empty}))
    End Sub

    ''' <summary>Runs a test on an empty recent files list, then puts back the user's list and settings.</summary>
    Private Shared Sub SenzaRecenti(ByVal prova As Action)
        Dim prima(4) As String
        Program.Do(Sub()
                       Array.Copy(Quattro_menu, prima, 5)
                       For i = 1 To 4 : Quattro_menu(i) = "" : Next
                   End Sub)
        Try
            prova()
        Finally
            Program.Do(Sub()
                           Array.Copy(prima, Quattro_menu, 5)
                           For i = 1 To 4
                               SaveSetting("BELLANIX", "Layout", "Menu" & i, If(prima(i), ""))
                           Next
                       End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' Saved, then dropped on the sheet, the job comes back with the same statement and values; opened
    ''' again from the recent files into a job with statements, "yes" adds them, "no" replaces them.
    ''' </summary>
    <Fact>
    Public Sub TheSavedJobReadsBackTheSame()
        SenzaRecenti(AddressOf SalvaELeggi)
    End Sub

    Private Shared Sub SalvaELeggi()
        Dim p = Crea()
        Dim f = TempFile("lavoro.tp6")
        Program.Macro("salva tutto """ & f & """")
        Program.Macro("cancella tutto auto")
        Program.Do(Sub()
                       Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {f}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
                       GetType(frmTarifa).GetMethod("c1p_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main, {Program.Main.c1p, drop})
                       Assert.Equal(2, Lavoro.parcelle.Count)
                       Assert.Equal(200000D, Lavoro.eImporto_delle_opere)
                       Assert.Equal(f, Lavoro.Nome_file)
                       Assert.False(sessione_modificata)
                       Dim q = Lavoro.parcelle(2)
                       Assert.Equal("GIUDIZIALI", q.tipo)
                       Assert.Equal({p.oggetto, p.riferimenti, p.Descrizione_classe_categoria}, {q.oggetto, q.riferimenti, q.Descrizione_classe_categoria})
                       Assert.Equal({p.Percentuale_Importo_Linkato, p.Classe_giudiziale, p.Complessità_giudiziale, p.G_min, p.G_max, p.num_addetti85},
                                    {q.Percentuale_Importo_Linkato, q.Classe_giudiziale, q.Complessità_giudiziale, q.G_min, q.G_max, q.num_addetti85})
                       Assert.Equal(p.prestazioni_giudiziali, q.prestazioni_giudiziali)
                       For Each a As clsArgomento In p.argomenti
                           Assert.Equal(a.Key & a.Inserito & a.Vuoto, a.Key & q.argomenti(a.Key).Inserito & q.argomenti(a.Key).Vuoto)
                       Next
                       Assert.Equal({5000D, p.etotale}, {q.eimponibile, q.etotale})
                   End Sub)
        StatementsTest.Rispondi(True)
        Program.Do(Sub() Program.Main.ToolStripMenuItem8.PerformClick())
        Program.Do(Sub() Assert.Equal(3, Lavoro.parcelle.Count))
        ' Added once more: the autosave holds the whole job, not the job as it stood half read.
        StatementsTest.Rispondi(True)
        Program.Do(Sub() Program.Main.ToolStripMenuItem8.PerformClick())
        Assert.Equal(3, Conta("autosave.tp6"))
        ' Saved first? Yes, but the dialog is cancelled: nothing written. Not added, given up: replaced.
        Dim altro = TempFile("Altro lavoro.tp6")
        File.Delete(TempFile("altro"))
        Program.Do(Sub() Program.Main.sfd1.FileName = altro)
        StatementsTest.Rispondi(True)
        StatementsTest.Rispondi(False)
        StatementsTest.Rispondi(True)
        Program.Macro("leggi """ & f & """")
        Program.Do(Sub() Assert.Equal(2, Lavoro.parcelle.Count))
        Assert.False(File.Exists(altro) OrElse File.Exists(TempFile("altro")))
    End Sub

    ''' <summary>
    ''' Lavoro > Apri cancelled in its file dialog, after a file was opened from it: the job stays, not
    ''' that file, and its summary is drawn again.
    ''' </summary>
    <Fact>
    Public Sub CancelInOpenLeavesTheSummaryDrawn()
        SenzaRecenti(AddressOf AnnullaApri)
    End Sub

    Private Shared Sub AnnullaApri()
        Dim f = TempFile("aperto.tp6")
        Crea()
        Program.Macro("salva tutto """ & f & """")
        Program.Macro("cancella tutto auto")
        Crea()
        Program.Do(Sub() Program.Main.ofd1.FileName = f) ' the dialog keeps the name of the file opened last
        StatementsTest.Rispondi(False) ' not saved first; then the file dialog is cancelled
        Program.Do(Sub() Program.Main.ApriToolStripMenuItem.PerformClick())
        Program.Do(Sub() Program.Main.TornaAlRiepilogoToolStripMenuItem.PerformClick())
        Program.Do(Sub() Assert.Equal("2 ", Lavoro.parcelle.Count & " " & Lavoro.Nome_file))
        Assert.Contains("RIEPILOGO DEGLI ONORARI", Foglio())
    End Sub

    ''' <summary>Prestazioni > Salva solo la prestazione corrente: never the summary, nothing on Cancel, else that statement alone.</summary>
    <Fact>
    Public Sub TheCurrentStatementIsSavedAlone()
        Crea()
        Dim f = TempFile("tutto.tp6"), g = TempFile("una.tp6")
        Program.Macro("copia parcella 2")
        Program.Do(Sub()
                       Lavoro.parcelle(3).oggetto = "la copia"
                       Program.Main.sfd1.FileName = f ' as Lavoro > Salva leaves it
                   End Sub)
        Program.Macro("salva tutto """ & f & """")
        Program.Macro("mostra riepilogo")
        Program.Do(Sub() Program.Main.SalvaLaPrestazioneCorrenteToolStripMenuItem2.PerformClick())
        Assert.Contains(Program.Messages, Function(m) m.Contains("Impossibile salvare solo il riepilogo"))
        Program.Macro("mostra parcella 3")
        Program.Do(Sub() Program.Main.SalvaLaPrestazioneCorrenteToolStripMenuItem2.PerformClick()) ' the file dialog is cancelled
        Assert.Equal(2, Conta(f))
        Program.Macro("salva parcella attiva """ & g & """")
        Assert.Equal(1, Conta(g))
        Program.Macro("cancella tutto auto")
        Program.Macro("leggi """ & g & """")
        Program.Do(Sub()
                       Assert.Equal(2, Lavoro.parcelle.Count)
                       Assert.Equal("la copia", Lavoro.parcelle(2).oggetto)
                       Assert.Equal(5000D, Lavoro.parcelle(2).eimponibile)
                   End Sub)
        ' A statement that does not exist stops its save, and the next save still writes.
        Program.Macro("salva parcella 9 """ & g & """")
        Program.Macro("salva tutto """ & f & """")
        Assert.Equal(1, Conta(f))
    End Sub

    ''' <summary>Each command leaves autosave.tp6; the next start offers it, and deletes it whatever the answer.</summary>
    <Fact>
    Public Sub TheAutosaveIsOfferedAtTheNextStart()
        Crea()
        Assert.True(File.Exists("autosave.tp6"))
        Avvia(True)
        Assert.Contains(Program.Messages, Function(m) m.Contains("I dati sono stati recuperati"))
        Program.Do(Sub()
                       Assert.Equal(2, Lavoro.parcelle.Count)
                       Assert.Equal("Perizia" & vbCrLf & "sul ponte", Lavoro.parcelle(2).oggetto)
                       Assert.Equal(5000D, Lavoro.parcelle(2).eimponibile)
                       Assert.Equal("", Lavoro.Nome_file)
                   End Sub)
        Assert.False(File.Exists("autosave.tp6"))
        Crea()
        Avvia(False)
        Program.Do(Sub() Assert.Equal(1, Lavoro.parcelle.Count))
        Assert.False(File.Exists("autosave.tp6"))
    End Sub

    ''' <summary>Push_menu: newest first, four kept, a name already listed (any case) or the autosave not added; menu texts and settings follow.</summary>
    <Fact>
    Public Sub TheRecentFiles()
        SenzaRecenti(Sub() Program.Do(AddressOf Recenti))
    End Sub

    Private Shared Sub Recenti()
        For Each f In {"C:\Studio\Perizie\Tribunale di Pavia\ponte.tp6", "b.tp6", "c:\studio\perizie\tribunale di pavia\PONTE.TP6", "autosave.tp6", "c.tp6", "d.tp6", "e.tp6"}
            Push_menu(f)
        Next
        Assert.Equal({"e.tp6", "d.tp6", "c.tp6", "b.tp6"}, {Quattro_menu(1), Quattro_menu(2), Quattro_menu(3), Quattro_menu(4)})
        Push_menu("C:\Studio\Perizie\Tribunale di Pavia\ponte.tp6")
        Assert.Equal("&1 C:\...dio\Perizie\Tribunale di Pavia\ponte.tp6", Program.Main.ToolStripMenuItem8.Text)
        Assert.Equal("&4 c.t...c.tp6", Program.Main.ToolStripMenuItem11.Text)
        Assert.Equal("c.tp6", GetSetting("BELLANIX", "Layout", "Menu4"))
    End Sub
End Class
