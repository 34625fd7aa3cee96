''' <summary>
''' The main window's list and sheet as the user works them: its own event handlers, called with
''' the events a click, a drag or the wheel gives, and the sheet as it is painted; the row dialogs
''' the list opens, and the job of 200,000 the fee tests start from.
''' </summary>
Public Module Sheet
    Private Const Private_ As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Runs an event handler of the main window (on the UI thread).</summary>
    Public Sub Handler(ByVal name As String, ByVal sender As Object, ByVal e As EventArgs)
        GetType(frmTarifa).GetMethod(name, Private_).Invoke(Program.Main, {sender, e})
    End Sub

    ''' <summary>Sets a field of the main window, as a mouse down on the list does before a drag.</summary>
    Public Sub Campo(ByVal name As String, ByVal value As Object)
        GetType(frmTarifa).GetField(name, Private_).SetValue(Program.Main, value)
    End Sub

    Public Function Mouse(ByVal p As Point, Optional ByVal button As MouseButtons = MouseButtons.None) As MouseEventArgs
        Return New MouseEventArgs(button, 1, p.X, p.Y, 0)
    End Function

    ''' <summary>The list item of a row.</summary>
    Public Function Voce(ByVal key As String) As ListViewItem
        Return Program.Main.lista.Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = key)
    End Function

    ''' <summary>Moves the mouse over the sheet (the hit test) and presses a button there.</summary>
    Public Sub Premi(ByVal p As Point, ByVal button As MouseButtons)
        Handler("c1p_MouseMove", Program.Main.c1p, Mouse(p))
        Handler("c1p_MouseDown", Program.Main.c1p, Mouse(p, button))
    End Sub

    ''' <summary>The centres of the handles painted on the sheet in the given colour, top to bottom, left
    ''' page first, with whole pages in view ("zoom pagina").</summary>
    Public Function Maniglie(ByVal colour As Color) As List(Of Point)
        Dim found As New List(Of Point)
        Program.Macro("zoom pagina")
        Program.Do(Sub()
                       Dim c = Program.Main.c1p
                       Using b As New Bitmap(c.Width, c.Height)
                           c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
                           For x = 1 To b.Width - 1
                               For y = 1 To b.Height - 1
                                   ' The top-left inner pixel of a square: filled, with its border above and to the left.
                                   If b.GetPixel(x, y).ToArgb() = colour.ToArgb() AndAlso b.GetPixel(x - 1, y).ToArgb() <> colour.ToArgb() AndAlso b.GetPixel(x, y - 1).ToArgb() <> colour.ToArgb() Then
                                       Dim w = 1
                                       While x + w < b.Width AndAlso b.GetPixel(x + w, y).ToArgb() = colour.ToArgb() : w += 1 : End While
                                       found.Add(New Point(x + w \ 2, y + w \ 2))
                                   End If
                               Next
                           Next
                       End Using
                   End Sub)
        Return found
    End Function

    ''' <summary>Opens the dialog of a row, as a double-click on it in the list does.</summary>
    Public Sub Apri(ByVal chiave As String)
        Program.Do(Sub()
                       Lavoro.argomento_attivo = chiave
                       Esegui_macro("form """ & chiave & """")
                   End Sub)
    End Sub

    ''' <summary>Opens the dialog of a row, fills it and clicks OK (or presses Ctrl+Enter).</summary>
    Public Sub Riga(Of T As Form)(ByVal chiave As String, ByVal fill As Action(Of T), Optional ByVal ctrlEnter As Boolean = False)
        Program.Answer(Of T)(Sub(f)
                                 fill(f)
                                 ' Confirmed after the answer returns, so the notices OK opens are answered too.
                                 Program.Later(f,
                                     Sub()
                                         If ctrlEnter Then
                                             GetType(Control).GetMethod("OnKeyDown", Private_).Invoke(f, {New KeyEventArgs(Keys.Enter Or Keys.Control)})
                                         Else
                                             Program.Click(CObj(f).Label3)
                                         End If
                                     End Sub)
                             End Sub)
        Apri(chiave)
    End Sub

    ''' <summary>A new job whose works total 200,000, with its general data row on the summary.</summary>
    Public Sub Lavoro200000()
        Program.Macro("cancella tutto auto")
        Program.Do(Sub()
                       Lavoro.eImporto_delle_opere = 200000
                       Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito = True
                   End Sub)
    End Sub

    ''' <summary>A new statement of the kind (rows prefisso_...), shown, taking 50 % of the job total
    ''' in frmImporto (in demo mode a typed amount is replaced by a random one, the share is not).</summary>
    Public Function Metà(ByVal kind As String, ByVal prefisso As String) As clsParcella
        Program.Macro("crea parcella " & kind)
        Program.Macro("mostra parcella attiva")
        Riga(Of frmImporto)(prefisso & "_IMPORTO_DELLE_OPERE", Sub(f)
                                                                  f.text2.BackColor = Color.White
                                                                  f.text2.Text = "50"
                                                              End Sub)
        Dim p As clsParcella = Nothing
        Program.Do(Sub() p = Lavoro.parcelle(Lavoro.parcella_attiva))
        Return p
    End Function

    ''' <summary>The text of the sheet on screen, as its RTF export writes it.</summary>
    Public Function Foglio() As String
        Dim file = TempFile("sheet.rtf")
        Program.Do(Sub() Program.Main.c1p.Document.Export(file, Export.ExportProviders.RtfExportProvider, OutputRange.All, False))
        Return System.IO.File.ReadAllText(file)
    End Function
End Module

Public Class SheetTest

    ''' <summary>
    ''' Rows dragged from the list land on the sheet (an empty one through its dialog); each yellow
    ''' handle, where it is painted, is its own row, on both pages; a right click opens the row's
    ''' dialog; dragging the handle onto the list takes the row off.
    ''' </summary>
    <Fact>
    Public Sub HandlesAreTheirRowsAndGoBackToTheList()
        Program.Macro("cancella tutto auto")
        Program.Macro("crea parcella OPE_GIUDIZIALI")
        Program.Macro("mostra parcella 2")
        ' A long subject pushes the later rows onto the second page, shown beside the first.
        Program.Answer(Of frmOggetto)(Sub(f)
                                          f.Text1.Text = String.Join(vbCrLf, Enumerable.Range(1, 55).Select(Function(i) "riga " & i))
                                          Program.Click(f.Label3)
                                      End Sub)
        Dim keys = {"GIU_OGGETTO", "GIU_4", "GIU_IVA", "GIU_RITENUTA"}
        For Each k In keys
            Program.Do(Sub()
                           Campo("listitem_selezionato", Voce(k))
                           Handler("c1p_DragDrop", Program.Main.c1p, New DragEventArgs(New DataObject(DataFormats.Text, k), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       End Sub)
        Next
        Dim quadri = Maniglie(Color.Yellow)
        Dim pages As New List(Of Integer)
        Program.Do(Sub()
                       Dim p = Lavoro.parcelle(2)
                       Assert.Equal(keys, quadri.Select(Function(h)
                                                             Handler("c1p_MouseMove", Program.Main.c1p, Mouse(h))
                                                             Return If(arg_selezionato = 0, "", CStr(p.argomenti(arg_selezionato).Key))
                                                         End Function))
                       pages.AddRange(keys.Select(Function(k) CInt(p.argomenti(k).minP)))
                       ' Beside a handle there is none.
                       Handler("c1p_MouseMove", Program.Main.c1p, Mouse(quadri(0) + New Size(12, 0)))
                       Assert.Equal(0, arg_selezionato)
                   End Sub)
        Assert.Equal({1, 2}, pages.Distinct())

        Dim aperto As String = Nothing
        Program.Answer(Of frmOggetto)(Sub(f)
                                          aperto = f.Text1.Text
                                          f.Close()
                                      End Sub)
        Program.Do(Sub() Premi(quadri(0), MouseButtons.Right))
        Assert.StartsWith("riga 1" & vbCrLf, aperto)
        ' Releasing the button opens no empty menu (under Mono it would take Esc and Ctrl+arrows).
        Program.Do(Sub()
                       Dim up = Message.Create(Program.Main.c1p.Handle, &H205, IntPtr.Zero, New IntPtr(quadri(0).Y << 16 Or quadri(0).X))
                       GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Program.Main.c1p, {up})
                       Assert.False(Program.Main.ContextMenuStrip1.Visible)
                   End Sub)
        ' The handle of 4 % dragged onto the list: the row leaves the sheet, its handle goes.
        Program.Do(Sub()
                       Handler("c1p_MouseMove", Program.Main.c1p, Mouse(quadri(1)))
                       Handler("lista_DragDrop", Program.Main.lista, New DragEventArgs(New DataObject(DataFormats.Text, Lavoro.parcelle(2).argomenti(arg_selezionato).Key), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       Assert.False(Lavoro.parcelle(2).argomenti("GIU_4").inserito)
                   End Sub)
        Assert.Equal(keys.Length - 1, Maniglie(Color.Yellow).Count)
    End Sub

    ''' <summary>
    ''' Moving between statements by the Prestazioni menu, a double-click on label1 and on the nine
    ''' areas of the sheet, and a swipe (with Ctrl to the ends); zooming by those areas, by
    ''' Ctrl+wheel (one step a notch) and by the zoom commands.
    ''' </summary>
    <Fact>
    Public Sub MenusDoubleClicksSwipesAndTheWheelMoveAndZoom()
        Program.Macro("cancella tutto auto")
        For i = 1 To 3
            Program.Macro("crea parcella OPE_GIUDIZIALI")
            Program.Macro("inserisci argomento GIU_4")
        Next
        Program.Messages.Clear()
        Program.Do(
            Sub()
                Dim m = Program.Main, c = m.c1p
                Dim dove = Function() Lavoro.parcella_attiva
                m.TornaAlRiepilogoToolStripMenuItem.PerformClick() : Assert.Equal(1, dove())
                m.PrestazioneSuccessivaToolStripMenuItem.PerformClick() : Assert.Equal(2, dove())
                m.ValAllultimaPrestazioneToolStripMenuItem.PerformClick() : Assert.Equal(4, dove())
                m.PrestazionePrecedenteToolStripMenuItem.PerformClick() : Assert.Equal(3, dove())
                Handler("label1_DoubleClick", m.label1, EventArgs.Empty) : Assert.Equal(1, dove())

                ' Column (0 left, 1 middle, 2 right) and row of the area double-clicked, and where it leads.
                Dim area = Sub(col As Integer, row As Integer)
                               Handler("c1p_DoubleClick", c, New MouseEventArgs(MouseButtons.Left, 2, c.Width * (2 * col + 1) \ 6, c.Height * (2 * row + 1) \ 6, 0))
                           End Sub
                For Each t In {({2, 1, 2}), ({0, 0, 1}), ({2, 0, 4}), ({0, 1, 3}), ({0, 2, 2}), ({2, 2, 3}), ({2, 1, 4}), ({2, 1, 4}), ({1, 1, 1}), ({0, 1, 1})}
                    area(t(0), t(1))
                    Assert.Equal(t(2), dove())
                Next
                Assert.Equal({"frmMsg: Non ci sono altre prestazioni dopo questa", "frmMsg: Non ci sono altre prestazioni prima di questa"}, Program.Messages)
                c.ZoomFactor = 1
                area(1, 0) : Assert.Equal(1.5, c.ZoomFactor, 6)
                area(1, 2) : area(1, 2) : Assert.Equal(1 / 1.5, c.ZoomFactor, 6)

                ' A swipe of 300 pixels: right to left goes on, left to right back; a slow one does nothing.
                Dim swipe = Sub(dx As Integer, ctrl As Boolean, ms As Integer)
                                If ctrl Then Handler("frmTarifa_KeyDown", m, New KeyEventArgs(Keys.ControlKey Or Keys.Control))
                                Premi(New Point(c.Width \ 2, c.Height \ 2), MouseButtons.Left)
                                Threading.Thread.Sleep(ms)
                                Handler("c1p_MouseUp", c, Mouse(New Point(c.Width \ 2 + dx, c.Height \ 2), MouseButtons.Left))
                            End Sub
                swipe(-300, False, 0) : Assert.Equal(2, dove())
                swipe(-300, False, 400) : Assert.Equal(2, dove())
                swipe(-300, True, 0) : Assert.Equal(4, dove())
                swipe(300, False, 0) : Assert.Equal(3, dove())
                swipe(300, True, 0) : Assert.Equal(1, dove())

                ' Ctrl+wheel, as the pane gets it from the system: one notch, one step of 12 %.
                Dim wheel = Sub(delta As Integer)
                                Dim msg = Message.Create(c.Handle, &H20A, New IntPtr(delta << 16), IntPtr.Zero)
                                GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {msg})
                            End Sub
                c.ZoomFactor = 2
                Handler("frmTarifa_KeyDown", m, New KeyEventArgs(Keys.ControlKey Or Keys.Control))
                wheel(120) : Assert.Equal(2.24, c.ZoomFactor, 6)
                wheel(-120) : Assert.Equal(2.24 * 0.88, c.ZoomFactor, 6)
                Handler("frmTarifa_KeyUp", m, New KeyEventArgs(Keys.ControlKey))
                wheel(120) : Assert.Equal(2.24 * 0.88, c.ZoomFactor, 6)
            End Sub)
        Program.Macro("zoom tutto")
        Program.Do(Sub() Assert.Equal(0.3, Program.Main.c1p.ZoomFactor))
        Program.Macro("zoom pagina")
        Program.Do(Sub() Assert.Equal(C1.Win.C1Preview.ZoomModeEnum.WholePage, Program.Main.c1p.ZoomMode))
    End Sub

End Class
