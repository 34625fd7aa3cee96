' Turns mouse, drag-and-drop and menu events on the form into text commands passed to
' Esegui_macro, which does the actual work on Lavoro. Mouse moves over c1p map the cursor to a
' page and position, then test it against the stored minP/minY of arguments or parcels. The match
' is stored in arg_selezionato and shown in frmConsole.Label2. Mouse release reads that same
' arg_selezionato: only when the last move matched nothing does it treat a fast horizontal drag as
' a swipe between parcels. The drag timing comes from trans_start and time_start. Drops load a
' file, create or act on parcels from a text code, or apply the drop to listitem_selezionato,
' depending on the data and on which parcel is active.
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class frmTarifa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hit-tests the cursor against a 4-unit-tall band starting at each candidate's minY, with X
    ''' between 16 and 20 inclusive. Example: minY 50 matches Y 52.3 at X 18, but not Y 54, because
    ''' both vertical bounds are strict.
    ''' </summary>
    Private Sub c1p_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseMove

        Dim toMousePoint As System.Drawing.Point
        toMousePoint.X = e.X
        toMousePoint.Y = e.Y
        Dim page As Integer
        Dim pagePoint As System.Drawing.PointF
        ' ClientToDocument fills page and pagePoint through its by-reference arguments; both are
        ' rescaled below before any comparison.
        c1p.ClientToDocument(toMousePoint, page, pagePoint)
        'cambia le coordinate del punto dalla scala schermo alla scala tabloid
        pagePoint.X = pagePoint.X * 0.265
        pagePoint.Y = pagePoint.Y * 0.265
        ' The correction applies only when TwipsPerPixelX differs from 15. For example, at 12 the
        ' divisor is 15/12 = 1.25, so X 100 becomes 80. Y also uses the X ratio.
        If TwipsPerPixelX() <> 15 Then
            'cambia le coordinate del punto dalla scala schermo alla scala 
            'percentuale corrente
            pagePoint.X = pagePoint.X / (15 / TwipsPerPixelX())
            pagePoint.Y = pagePoint.Y / (15 / TwipsPerPixelX())
        End If
        ' The incremented page is what gets compared with minP, so a stored minP is one higher
        ' than the value ClientToDocument returned.
        page = page + 1
        ' Cleared first so that a move matching nothing leaves 0, which c1p_MouseUp reads as
        ' permission to swipe.
        arg_selezionato = 0
        ' On any parcel after the first, the candidates are that parcel's arguments. On parcel 1,
        ' the candidates are the other parcels plus parcel 1's first argument.
        If Lavoro.parcella_attiva > 1 Then
            Dim k, t As Integer
            t = Lavoro.parcelle(Lavoro.parcella_attiva).argomenti.count
            For k = 1 To t
                ' Only arguments flagged inserito and placed on the current page are tested.
                If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(k).inserito And Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(k).minP = page Then
                    If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(k).minY < pagePoint.Y And Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(k).minY + 4 > pagePoint.Y Then
                        If pagePoint.X >= 16 And pagePoint.X <= 20 Then
                            arg_selezionato = k
                            ' The first matching argument wins, even if later ones overlap it.
                            Exit For
                        End If
                    End If
                End If
            Next
            If arg_selezionato > 0 Then
                frmConsole.Label2.Text = Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(arg_selezionato).key
            Else
                frmConsole.Label2.Text = ""
            End If
        Else
            Dim k, t As Integer
            t = Lavoro.parcelle.Count
            ' The loop starts at 2, so a result of 1 can only come from the argomenti(1) test
            ' below.
            For k = 2 To t
                If Lavoro.parcelle(k).minP = page Then
                    If Lavoro.parcelle(k).minY < pagePoint.Y And Lavoro.parcelle(k).minY + 4 > pagePoint.Y Then
                        If pagePoint.X >= 16 And pagePoint.X <= 20 Then
                            arg_selezionato = k
                            Exit For
                        End If
                    End If
                End If
            Next
            ' This runs after the loop and can overwrite a parcel match with 1 when both bands
            ' contain the cursor.
            If Lavoro.parcelle(1).argomenti(1).minP = page Then
                If Lavoro.parcelle(1).argomenti(1).minY < pagePoint.Y And Lavoro.parcelle(1).argomenti(1).minY + 4 > pagePoint.Y Then
                    If pagePoint.X >= 16 And pagePoint.X <= 20 Then
                        arg_selezionato = 1
                    End If
                End If
            End If
            If arg_selezionato > 0 Then
                If arg_selezionato = 1 Then
                    ' The tooltip is switched only in this branch; moves on other parcels leave it
                    ' in its last state.
                    ToolTip1.Active = True
                    frmConsole.Label2.Text = Lavoro.parcelle(1).argomenti(1).key
                Else
                    frmConsole.Label2.Text = Lavoro.parcelle(arg_selezionato).descrizione
                End If
            Else
                ToolTip1.Active = False
                frmConsole.Label2.Text = ""
            End If
        End If
        ' Shows the selection, the converted coordinates and the first argument's minY of the
        ' active parcel, so the scaling above can be checked on screen.
        Label5.Text = arg_selezionato & " - pp2.x = " & pagePoint.X & " / pp2.y = " & pagePoint.Y & " / minY = " & Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(1).minY
    End Sub


    Private Sub c1p_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c1p.DragDrop
        ' A file drop is handled first, and only the first of several dropped files is passed to
        ' "leggi".
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            Esegui_macro("leggi """ & files(0))
        ElseIf Lavoro.parcella_attiva = 1 And e.Data.GetData(DataFormats.Text) <> "OPE_OGGETTO" Then
            ' Sends an Escape keystroke to the focused window before running the chosen action.
            SendKeys.Send(Chr(27))
            Select Case e.Data.GetData(DataFormats.Text)
                Case "OPE_WIZ_DISCIPLINARE"
                    Esegui_macro("crea disciplinare")
                Case "OPE_WIZ_TABELLA_FASI"
                    Esegui_macro("crea tabellafasi")
                Case "OPE_WIZ_ESTRAI_PER_FASI"
                    frmCategorieOpere.ShowDialog()
                Case "OPE_PIC_PUBBLICO"
                    Esegui_macro("crea coordinata pubblico")
                Case "OPE_PIC_PRIVATI"
                    Esegui_macro("crea coordinata privati")
                Case "OPE_IVA_CONTRIB"
                    Esegui_macro("ins iva")
                Case "OPE_RIE_CNI"
                    Esegui_macro("mostra riepilogo CNI")
                Case "OPE_PER_FASI"
                    Esegui_macro("dividi per fasi")
                Case Else
                    ' A numeric code is a parcel number to copy, and it is acted on only while
                    ' CTRL_premuto is set; otherwise the drop does nothing.
                    If IsNumeric(e.Data.GetData(DataFormats.Text)) Then
                        If CTRL_premuto Then
                            Esegui_macro("copia parcella " & e.Data.GetData(DataFormats.Text))
                        End If
                    Else
                        Select Case e.Data.GetData(DataFormats.Text)
                            ' These codes run no command and only show the message dialog.
                            Case "OPE_VARIANTI", "OPE_COLLAUDO", "OPE_COLL_TECNICO", "OPE_COLL_TECNICO_PRIVATI", "OPE_CTU", "OPE_RILIEVO", "OPE_RILMAN", "OPE_AMBIENTE", "OPE_ESPROPRIO", "OPE_RDP", "OPE_SUPPORTO", "OPE_VACAZIONE", "OPE_DISCREZIONE", "OPE_URBANISTICA", "OPE_QE", "OPE_Q_GENERALE", "OPE_Q_PRESTAZIONI"
                                frmMsg.Label1.Text = "Funzione di prossima implementazione"
                                frmMsg.ShowDialog()
                            Case Else
                                ' Any other code creates a parcel named by the text. The following
                                ' command shows the parcel at index Count, read after creation.
                                Esegui_macro("crea parcella """ & e.Data.GetData(DataFormats.Text) & """")
                                Esegui_macro("mostra parcella " & Lavoro.parcelle.Count)
                        End Select
                    End If
            End Select
        Else
            ' Nothing happens unless a list item was selected before the drop.
            If Not (listitem_selezionato Is Nothing) Then
                Select Case listitem_selezionato.ImageIndex
                    Case 0 'argomento non attivo
                        ' Image index 0 becomes 1 and the item's Tag becomes the active argument.
                        ' Index 2 becomes 3; other indices keep their image and only insert the
                        ' dropped text.
                        listitem_selezionato.ImageIndex = 1
                        Lavoro.argomento_attivo = listitem_selezionato.Tag
                        Esegui_macro("form """ & listitem_selezionato.Tag & "")
                    Case 2 'argomento categoria
                        listitem_selezionato.ImageIndex = 3
                        Esegui_macro(".inserisci argomento """ & e.Data.GetData(DataFormats.Text) & """")
                    Case Else
                        Esegui_macro(".inserisci argomento """ & e.Data.GetData(DataFormats.Text) & """")
                End Select
                listitem_selezionato.Selected = False
                ' Cleared so a later drop cannot act on the same item twice.
                listitem_selezionato = Nothing
            End If
        End If
    End Sub

    Private Sub c1p_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c1p.DragEnter
        ' The FileDrop check comes second, so when both formats are present the effect ends as
        ' All. Data with neither format keeps the default effect None and cannot be dropped.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        End If
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub VaiAlRiepilogoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Esegui_macro("mostra parcella 1")
    End Sub

    Private Sub MostraConsoleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostraConsoleToolStripMenuItem.Click
        frmConsole.Show()
    End Sub

    Private Sub c1p_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseUp
        ' The release event is kept in trans_stop and timed against time_start to measure swipe
        ' speed.
        mouseisdown = False
        trans_stop = e
        time_stop = My.Computer.Clock.TickCount
        ' A release while arg_selezionato is positive does no navigation and leaves CTRL_premuto
        ' unchanged.
        If arg_selezionato > 0 Then
        Else
            Dim vai_avanti As Long = 0
            Dim vai_basso As Long = 0
            ' Without a recorded press, both distances stay 0, the speed is 0 and no swipe
            ' happens.
            If Not (trans_start Is Nothing) Then
                ' A positive value means the pointer moved left. For example, a press at X 500 and
                ' release at X 200 give 300, which moves forward.
                vai_avanti = trans_start.X - trans_stop.X
            End If
            If Not (trans_start Is Nothing) Then
                vai_basso = trans_start.Y - trans_stop.Y
            End If
            'calcola il periodo di tempo trascorso dalla pressione del tasto sinistro al
            'rilascio e la distanza percorsa lungo l'asse x e lionea che più si avvicina
            'alla linea temporale ottenuta con le poalre distanza e tempo e con il meno
            Dim periodo As Long = time_stop - time_start
            ' Speed of the horizontal drag in pixels per millisecond; above 1 it counts as a
            ' swipe, so 300 px in 200 ms (1.5) changes parcel while 300 px in 600 ms (0.5) does
            ' nothing.
            ' A release within the same clock tick counts as one millisecond.
            Dim inclinazione As Double = Math.Abs(vai_avanti) / Math.Max(periodo, 1)
            If inclinazione > 1 Then
                If vai_avanti > 0 Then
                    ' With Ctrl, a swipe jumps to the last parcel forward or to parcel 1 backward,
                    ' instead of stepping by one.
                    If CTRL_premuto Then
                        Esegui_macro("mostra parcella " & Lavoro.parcelle.Count)
                    Else
                        If Lavoro.parcella_attiva < Lavoro.parcelle.Count Then
                            Esegui_macro("mostra parcella " & Lavoro.parcella_attiva + 1)
                        Else
                            frmMsg.Label1.Text = "Non ci sono altre prestazioni dopo questa"
                            frmMsg.ShowDialog()
                        End If
                    End If
                Else
                    If CTRL_premuto Then
                        Esegui_macro("mostra parcella 1")
                    Else
                        If Lavoro.parcella_attiva > 1 Then
                            Esegui_macro("mostra parcella " & Lavoro.parcella_attiva - 1)
                        Else
                            frmMsg.Label1.Text = "Non ci sono altre prestazioni prima di questa"
                            frmMsg.ShowDialog()
                        End If
                    End If
                End If
            End If
            ' Cleared after every release that reaches this branch, whether or not a swipe
            ' happened.
            CTRL_premuto = False
        End If
    End Sub

    Private Sub c1p_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1p.MouseLeave
        frmConsole.Label3.Text = ""
    End Sub

    Private Sub VaiAllaPrestsuccessivaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Parcels are numbered 1 to Count, so stepping past Count shows a message instead.
        If Lavoro.parcella_attiva < Lavoro.parcelle.Count Then
            Esegui_macro("mostra parcella " & Lavoro.parcella_attiva + 1)
        Else
            frmMsg.Label1.Text = "Non ci sono altre prestazioni dopo questa"
            frmMsg.ShowDialog()
        End If
    End Sub

    Private Sub VaiAllaPrestprecedenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Parcel 1 is the lower bound; stepping below it shows a message.
        If Lavoro.parcella_attiva > 1 Then
            Esegui_macro("mostra parcella " & Lavoro.parcella_attiva - 1)
        Else
            frmMsg.Label1.Text = "Non ci sono altre prestazioni prima di questa"
            frmMsg.ShowDialog()
        End If
    End Sub

    Private Sub ApriToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriToolStripMenuItem1.Click
        ofd1.ShowDialog()
    End Sub

    Private Sub ApriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriToolStripMenuItem.Click
        Esegui_macro("leggi")
    End Sub

    Private Sub SalvaLavoroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaLavoroToolStripMenuItem.Click
        'usa il nome file preesistente per tentare il salvataggio
        If Len(Lavoro.Nome_file) > 4 Then
            sfd1.FileName = Mid(Lavoro.Nome_file, 1, Len(Lavoro.Nome_file) - 4)
        End If
        sfd1.ShowDialog()
    End Sub

    Private Sub sfd1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles sfd1.FileOk
        ' FileOk fires only when the user confirms the dialog, and the chosen name is passed in
        ' quotes.
        Esegui_macro("salva tutto """ & sfd1.FileName & """")
    End Sub

    Private Sub ConsoleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmConsole.Show()
    End Sub

    Private Sub NuovoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripMenuItem1.Click
        Esegui_macro("cancella tutto")
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ' Items 8 to 11 load entries 1 to 4 of Quattro_menu, in the same order.
        Esegui_macro("leggi """ & Quattro_menu(1) & """")
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Esegui_macro("leggi """ & Quattro_menu(2) & """")
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Esegui_macro("leggi """ & Quattro_menu(3) & """")
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Esegui_macro("leggi """ & Quattro_menu(4) & """")
    End Sub

    Private Sub FineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineToolStripMenuItem.Click
        ' Closing is left to the "fine" command rather than done by the form.
        Esegui_macro("fine")
    End Sub

End Class
