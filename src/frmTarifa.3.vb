' Runs the main window's startup, layout and mouse handling. On load it reads settings and tables,
' shows the intro and licence text, and builds and shows the summary view. It then may reopen a
' file named in the settings, an autosave or the command line. The left list and the preview
' control c1p exchange entries by drag and drop as text: a key, or a parcel number on the summary
' page, and dropping on the list removes that entry. Each action on the data is sent to
' Esegui_macro as a text command, and shared state such as Lavoro, arg_selezionato, ora2 and
' listitem_selezionato links the handlers.
Imports System.IO
Imports C1.C1Pdf
Partial Public Class frmTarifa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Startup sequence: the tables and protection data are loaded before the intro dialog and
    ''' licence label, and the summary is created and shown before any file is read. Autosave
    ''' recovery and the command-line file come last, so a file passed as an argument is read after
    ''' any recovered data.
    ''' </summary>
    Private Sub frmTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim argomenti() As String
        Dim cancella As Boolean
        Dim doubleclicktime As Long


        carica_Z1_Opere_gara()
        carica_Z2_Prestazioni_gara()
        doubleclicktime = Getdoubleclicktime()
        ' Stores the client area size in twips, converted from pixels.
        AppWidth = Convert.ToInt32(Compatibility.VB6.PixelsToTwipsX(ClientRectangle.Width))
        Appheight = Convert.ToInt32(Compatibility.VB6.PixelsToTwipsY(ClientRectangle.Height))
        Me.ShowIcon = False
        Leggi_protezione()

        frmIntro.ShowDialog(Me)

        ' A demo build shows only a warning label; otherwise the label text depends on
        ' sotto_versione, and values other than 0 and 5 leave it unchanged.
        If demo Then
            Label4.Text = "Demo non funzionante"
        Else
            Select Case sotto_versione
                Case 0
                    Label4.Text = "A.P.T.E." & vbCrLf _
                   & "ASSOCIAZIONE PROFESSIONISTI TECNICI DI ESEMPIO"
                    Me.ShowIcon = True
                Case 5
                    Label4.Text = ""
            End Select
        End If
        If sotto_versione = 1 Then Me.ShowIcon = True
        cancella = False
        carica_prestazioni_giudiziali()

        num_finestre = 0
        max_parcelle = 30
        fonte = "Trebuchet MS"
        fonte_size = 10
        lista.BackColor = System.Drawing.Color.FromArgb(192, 192, 192)
        modTARIFA.Registry()
        Carica_tabelle()
        Label2.Text = nome
        Label3.Text = IVA

        c1p.Cursor = System.Windows.Forms.Cursors.Hand
        c1p.ZoomMode = CType(1, C1.Win.C1Preview.ZoomModeEnum)
        Me.WindowState = Windows.Forms.FormWindowState.Maximized
        Intesta_sessione("")

        ' menu layout
        Quattro_menu(1) = GetSetting("BELLANIX", "Layout", "Menu1", "")
        ' Each recent-file entry is shortened to its first 3 and last 40 characters around "...".
        ' For example, a 60-character path shows as "&1 " plus 3 characters, "...", and the path's
        ' tail, while an empty setting gives "&1 ...".
        ToolStripMenuItem8.Text = "&1 " & Strings.Left(Quattro_menu(1), 3) & "..." & Strings.Right(Quattro_menu(1), 40)
        Quattro_menu(2) = GetSetting("BELLANIX", "Layout", "Menu2", "")
        ToolStripMenuItem9.Text = "&2 " & Strings.Left(Quattro_menu(2), 3) & "..." & Strings.Right(Quattro_menu(2), 40)
        Quattro_menu(3) = GetSetting("BELLANIX", "Layout", "Menu3", "")
        ToolStripMenuItem10.Text = "&3 " & Strings.Left(Quattro_menu(3), 3) & "..." & Strings.Right(Quattro_menu(3), 40)
        Quattro_menu(4) = GetSetting("BELLANIX", "Layout", "Menu4", "")
        ToolStripMenuItem11.Text = "&4 " & Strings.Left(Quattro_menu(4), 3) & "..." & Strings.Right(Quattro_menu(4), 40)


        c1p.Document.DefaultUnit = CType(3, C1.C1Preview.UnitTypeEnum)
        ' The preview document is set to portrait A4 before any parcel is rendered into it.
        c1p.Document.PageLayout.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        c1p.Document.PageLayout.PageSettings.Landscape = False
        margine_sinistro = 0

        Autofile = GetSetting("BELLANIX", "Layout", "Autofile", "")

        crea_tipi_parcelle()
        Esegui_macro("crea riepilogo")
        Esegui_macro("mostra riepilogo")

        ' The name is wrapped in double quotes so the macro command keeps a path with spaces as
        ' one argument.
        If Autofile <> "" Then Esegui_macro("leggi """ & Autofile & """")

        undo = True

        ' An autosave file that still exists at startup means the previous session did not close
        ' normally. It is offered for recovery and then deleted together with its .bak copy,
        ' whatever the answer, so the prompt does not return next time.
        If Dir("autosave.tp6") <> "" Then
            frmSiNo.Label1.Text = "La sessione precedente è terminata in modo non regolare. Recupero i dati?"
            frmSiNo.ShowDialog()
            If Risposta = True Then
                Esegui_macro("leggi autosave.tp6")
                frmMsg.Label1.Text = "I dati sono stati recuperati. Prima di procedere, salvateli nel file desiderato."
                frmMsg.ShowDialog()
            End If
            ' The empty Catch blocks let startup continue if either file cannot be deleted or is
            ' missing.
            Try
                Kill("autosave.tp6")
            Catch
            End Try
            Try
                Kill("autosave.tp6.bak")
            Catch
            End Try

        End If
        If Show_yellow = True Then
            frmHelp.Show()
        End If
        ' Element 0 is the program itself. With no argument, the index 1 access throws and the
        ' empty Catch skips it, and only arguments ending in .tp6 (any case) are opened.
        argomenti = Environment.GetCommandLineArgs()
        Try
            If LCase(Strings.Right(argomenti(1), 4)) = ".tp6" Then
                Esegui_macro("leggi """ & argomenti(1) & """")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Any wheel movement closes the help window. When Ctrl is held, the zoom factor is scaled by 1
    ''' + 0.001 × Delta, so one notch of +120 multiplies it by 1.12 and −120 by 0.88.
    ''' </summary>
    Private Sub frmTarifa_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            frmHelp.Close()
        Catch
        End Try

        If CTRL_premuto Then
            c1p.ZoomFactor = c1p.ZoomFactor * (1 + 0.001 * e.Delta)
        End If
    End Sub

    ''' <summary>
    ''' Lays out the list panel on the left at width largh_lista and the preview on the right. The
    ''' preview shows one column of pages below 1024 pixels of window width and two from there up.
    ''' </summary>
    Private Sub frmTarifa_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try : frmHelp.Close() : Catch : End Try
        pix = Compatibility.VB6.TwipsPerPixelX
        If Me.Width < 1024 Then
            c1p.Cols = 1
        Else
            c1p.Cols = 2
        End If

        frame1.Left = 0
        frame1.Width = largh_lista
        frame1.Top = MenuStrip1.Height + titolo.Height
        frame1.Height = Me.Height - titolo.Height - MenuStrip1.Height

        Label2.Left = largh_lista
        Label3.Left = largh_lista
        label1.Left = 20
        label1.Top = frame1.Top + 10
        label1.Width = largh_lista - 40
        lista.Left = 0
        lista.Top = label1.Top + label1.Height + 10
        lista.Width = largh_lista
        lista.Height = Me.Height - lista.Top - 39

        ' Widths are rescaled by 15/pix when the screen is not at 15 twips per pixel. For example,
        ' with pix = 12 a 300-wide label becomes 375.
        If pix <> 15 Then
            label1.Width = label1.Width * 15 / pix
            Label4.Width = Label4.Width * 15 / pix
            lista.Width = lista.Width * 15 / pix
            frame1.Width = frame1.Width * 15 / pix
            c1p.Width = Me.Width - frame1.Width - 10
            c1p.Left = frame1.Width
            Label2.Left = frame1.Width
            Label3.Left = frame1.Width
        End If

        ' These lines run after the scaling block, so the preview's final position and size always
        ' come from the scaled list width and the title width.
        c1p.Left = lista.Width + 1
        c1p.Top = frame1.Top + 1
        c1p.Width = titolo.Width - lista.Width - 1
        c1p.Height = frame1.Height - 35

        frmPrint.c1p.Visible = True

    End Sub
    ''' <summary>
    ''' Detects a double click by hand: ora2 holds the tick count of the previous press, and a press
    ''' within doubleclicktime of it counts as a double click.
    ''' </summary>
    Private Sub lista_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lista.MouseDown
        ora = Environment.TickCount
        If ora2 > 0 And ora - ora2 < doubleclicktime Then
            listitem_selezionato = lista.GetItemAt(e.X, e.Y)
            If Not listitem_selezionato Is Nothing Then
                listitem_selezionato.Selected = True
                ' Only entries not yet inserted (inserito False) react. The double click opens the
                ' entry's form via a "form" macro.
                If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(listitem_selezionato.Tag).inserito = False Then
                    Lavoro.argomento_attivo = listitem_selezionato.Tag
                    ' Icon 0 is swapped to 1 and 2 to 3 while the form is open. The Select on
                    ' ImageIndex - 1 afterwards turns 1 back into 0 and 3 back into 2.
                    Select Case listitem_selezionato.ImageIndex
                        Case 0
                            listitem_selezionato.ImageIndex = 1
                        Case 2
                            listitem_selezionato.ImageIndex = 3
                    End Select
                    Esegui_macro("form """ & listitem_selezionato.Tag & """")
                    Select Case listitem_selezionato.ImageIndex - 1
                        Case 0
                            listitem_selezionato.ImageIndex = 0
                        Case 2
                            listitem_selezionato.ImageIndex = 2
                    End Select
                    listitem_selezionato.Selected = False
                    listitem_selezionato = Nothing
                End If
            End If
            ' Zeroing ora makes ora2 zero as well, so a third quick press starts a new sequence
            ' instead of counting as another double click.
            ora = 0
        Else
            listitem_selezionato = lista.GetItemAt(e.X, e.Y)
            If Not listitem_selezionato Is Nothing Then
                listitem_selezionato.Selected = True
                If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(listitem_selezionato.Tag).inserito = False Then

                    ' On a single press, the left button starts a drag whose text payload is the
                    ' entry's Tag, and the right button opens the entry's form the same way as a
                    ' double click.
                    Select Case e.Button
                        Case Windows.Forms.MouseButtons.Left

                            lista.DoDragDrop(listitem_selezionato.Tag, DragDropEffects.Copy)
                        Case Windows.Forms.MouseButtons.Right

                            Lavoro.argomento_attivo = listitem_selezionato.Tag
                            Select Case listitem_selezionato.ImageIndex
                                Case 0
                                    listitem_selezionato.ImageIndex = 1
                                Case 2
                                    listitem_selezionato.ImageIndex = 3
                            End Select
                            Esegui_macro("form """ & listitem_selezionato.Tag & """")
                            Select Case listitem_selezionato.ImageIndex - 1
                                Case 0
                                    listitem_selezionato.ImageIndex = 0
                                Case 2
                                    listitem_selezionato.ImageIndex = 2
                            End Select
                            listitem_selezionato.Selected = False
                            listitem_selezionato = Nothing

                    End Select
                End If
            End If

        End If

        ora2 = ora

    End Sub

    Private Sub lista_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lista.MouseMove
        Dim listitem_attivo As New ListViewItem
        listitem_attivo = lista.GetItemAt(e.X, e.Y)
        If listitem_attivo Is Nothing Then Exit Sub


    End Sub

    ''' <summary>
    ''' Only text payloads are accepted. For other data the effect stays None, so no drop happens.
    ''' </summary>
    Private Sub lista_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lista.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Dropping on the list removes what was dragged, and the Esc key sent first is queued for the
    ''' focused control.
    ''' </summary>
    Private Sub lista_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lista.DragDrop
        System.Windows.Forms.SendKeys.Send(Chr(27))

        ' On the summary page (parcel 1), a numeric payload above 1 names a parcel number sent
        ' from c1p_MouseDown. That parcel is removed only after confirmation; any other payload is
        ' removed as an argument key.
        If Lavoro.parcella_attiva = 1 Then
            ' The number is read from the drag: under Mono the sheet's MouseMove runs during the
            ' drag and resets arg_selezionato.
            If IsNumeric(e.Data.GetData(DataFormats.Text)) Then arg_selezionato = CInt(e.Data.GetData(DataFormats.Text))
            If arg_selezionato > 1 Then
                frmSiNo.Label1.Text = "Sicuro di voler eliminare la prestazione """ & Lavoro.parcelle(arg_selezionato).oggetto & """ ?"
                frmSiNo.ShowDialog()
                If Risposta = True Then Esegui_macro("togli parcella " & arg_selezionato)
            Else
                Esegui_macro("togli argomento """ & e.Data.GetData(DataFormats.Text) & """")
            End If
        Else
            Esegui_macro("togli argomento """ & e.Data.GetData(DataFormats.Text) & """")
        End If
        listitem_selezionato = Nothing
    End Sub

    ''' <summary>
    ''' Splits the preview into a 3×3 grid. For example, with a width of 900, X above 600 is the
    ''' right third and X below 300 is the left third.
    ''' </summary>
    Private Sub c1p_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1p.DoubleClick
        Dim e1 As MouseEventArgs
        e1 = e
        ' Right third: the top row jumps to the last parcel, and lower rows step forward one
        ' parcel, or show a message at the end.
        If e1.X > c1p.Width * 2 / 3 Then
            If e1.Y < c1p.Height / 3 Then
                Esegui_macro("mostra parcella " & Lavoro.parcelle.Count)
            ElseIf Lavoro.parcella_attiva < Lavoro.parcelle.Count Then
                Esegui_macro("mostra parcella " & Lavoro.parcella_attiva + 1)
            Else
                frmMsg.Label1.Text = "Non ci sono altre prestazioni dopo questa"
                frmMsg.ShowDialog()
            End If
        ElseIf e1.X < c1p.Width / 3 Then
            If e1.Y < c1p.Height / 3 Then
                Esegui_macro("mostra riepilogo")
            ElseIf Lavoro.parcella_attiva > 1 Then
                Esegui_macro("mostra parcella " & Lavoro.parcella_attiva - 1)
            Else
                frmMsg.Label1.Text = "Non ci sono altre prestazioni prima di questa"
                frmMsg.ShowDialog()
            End If
        Else
            ' Middle third: the top row zooms in by 1.5, the bottom row zooms out by the same
            ' factor, and the centre shows parcel 1.
            If e1.Y < c1p.Height / 3 Then
                c1p.ZoomFactor = c1p.ZoomFactor * 1.5
            ElseIf e1.Y > c1p.Height * 2 / 3 Then
                c1p.ZoomFactor = c1p.ZoomFactor / 1.5
            Else
                Esegui_macro("mostra parcella 1")
            End If
        End If
    End Sub
    Private Sub PaginaInteraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Esegui_macro("zoom pagina")

    End Sub

    Private Sub DuePagineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Esegui_macro("zoom tutto")

    End Sub

    ''' <summary>
    ''' trans_start is stored on every press, even when no entry is under the pointer. A positive
    ''' arg_selezionato means the press acts on that entry.
    ''' </summary>
    Private Sub c1p_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseDown
        trans_start = e

        If arg_selezionato > 0 Then

            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                    ' On the summary page, entries above 1 are dragged as their parcel number,
                    ' which lista_DragDrop turns into a parcel removal, while entry 1 and entries
                    ' on other pages are dragged by argument KEY.
                    If Lavoro.parcella_attiva = 1 Then
                        If arg_selezionato > 1 Then

                            c1p.DoDragDrop(arg_selezionato.ToString, DragDropEffects.Copy)
                        Else
                            c1p.DoDragDrop(Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(arg_selezionato).KEY, DragDropEffects.Copy)
                        End If
                    Else
                        c1p.DoDragDrop(Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(arg_selezionato).KEY, DragDropEffects.Copy)
                    End If

                Case Windows.Forms.MouseButtons.Right
                    ' Right click on the summary opens the OPE_OGGETTO form for entry 1 and
                    ' displays the chosen parcel for the others; on other pages it opens the
                    ' entry's form.
                    If Lavoro.parcella_attiva = 1 Then
                        If arg_selezionato = 1 Then
                            Lavoro.argomento_attivo = "OPE_OGGETTO"
                            Esegui_macro("form ""OPE_OGGETTO"" ")

                        Else
                            Esegui_macro("mostra parcella " & arg_selezionato)
                        End If
                    Else
                        Lavoro.argomento_attivo = Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(arg_selezionato).KEY
                        Esegui_macro("form """ & Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(arg_selezionato).KEY & """")
                    End If
            End Select
        Else
            ' With no entry under the pointer, the press time is recorded, and a right click on
            ' the summary page opens the reorder dialog.
            time_start = My.Computer.Clock.TickCount
            If e.Button = Windows.Forms.MouseButtons.Right Then
                If Lavoro.parcella_attiva = 1 Then
                    frmReorder.ShowDialog()
                End If
            End If
        End If
    End Sub
End Class
