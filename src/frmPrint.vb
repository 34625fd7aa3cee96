''' <summary>
''' Shows the already filled print document foglio in the c1p preview and lets the user print it,
''' export it to RTF or PDF, zoom it and drag and drop text. Export first runs Scegli_file, which
''' sets sfd1.FileName, and then Esporta, which reads that same name, so the two must run in that
''' order. Text dropped on the preview goes to Esegui_macro as an apri command. The mouseisdown flag
''' carries a left press over to the next mouse move.
''' </summary>
Public Class frmPrint
    Private f As String
    Private arg_selezionato As Integer = 0


    Private Sub frmFoglio_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' A drop on the form itself resets the preview zoom to fit the visible area.
        c1p.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.FitToVisible
    End Sub

    Private Sub frmFoglio_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only text is accepted; other data leaves the default effect, so no drop happens.
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub frmFoglio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The callers have already filled foglio: it is only shown here.
        c1p.Visible = True
    End Sub

    Private Sub frmPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub tsbChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbChiudi.Click
        Close()
    End Sub

    Private Sub tsbStampa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbStampa.Click
        ' If the dialog is cancelled, nothing is printed.
        If pd1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            foglio.Print(pd1.PrinterSettings)
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            ' Only a missing printer is handled here; any other printing exception propagates.
            frmMsg.Label1.Text = "Non è installata alcuna stampante."
            frmMsg.ShowDialog()
        End Try
    End Sub

    Private Sub tsbWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbWord.Click
        If Scegli_file("Documento RTF (*.rtf)|*.rtf") Then Esporta(AddressOf ExportAll2Word)
    End Sub

    Private Sub tsbPdf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPdf.Click
        If Scegli_file("Documento Adobe pdf (*.pdf)|*.pdf") Then Esporta(AddressOf ExportAll2Pdf)
    End Sub

    Private Function Scegli_file(ByVal filtro As String) As Boolean
        sfd1.Filter = filtro
        ' The name is cleared so that a non-empty name afterwards means the user chose one.
        sfd1.FileName = ""
        Return sfd1.ShowDialog() = DialogResult.OK AndAlso sfd1.FileName <> ""
    End Function

    Private Sub Esporta(ByVal esporta_in As Action(Of C1.C1Preview.C1PrintDocument, String))
        Try
            ' The exporter gets foglio and the path chosen in sfd1.
            esporta_in(foglio, sfd1.FileName)
        Catch ex As System.ComponentModel.Win32Exception
            ' The file is written; only opening it failed, as no program is registered for it.
        End Try
    End Sub


    Private Sub tsbParcellaSucc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The number is capped at parcelle.Count: with 3 parcelle and 3 active, it stays 3 and
        ' parcella 3 is shown again.
        If Lavoro.parcella_attiva < Lavoro.parcelle.Count Then Lavoro.parcella_attiva += 1
        Esegui_macro("mostra parcella " & Lavoro.parcella_attiva)
    End Sub

    Private Sub tsbRiepilogo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Esegui_macro("mostra riepilogo")
    End Sub

    Private Sub tsbParcellaPrec_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' At parcella 1 nothing happens; this handler does not change parcella_attiva itself.
        If Lavoro.parcella_attiva > 1 Then Esegui_macro("mostra parcella " & (Lavoro.parcella_attiva - 1))
    End Sub

    Private mouseisdown As Boolean = False
    Private Sub c1p_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseDown
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left

                mouseisdown = True

            Case Windows.Forms.MouseButtons.Right

        End Select
    End Sub

    Private Sub c1p_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseMove
        If mouseisdown Then
            ' The drag always carries the same fixed text.
            c1p.DoDragDrop("MERDA", DragDropEffects.Copy)
        End If
        ' The flag is cleared on every move, so only the first move after a press starts a drag.
        mouseisdown = False
    End Sub

    Private Sub c1p_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1p.DoubleClick
        ' Each double click multiplies the zoom, e.g. 1.0, then 1.5, then 2.25.
        c1p.ZoomFactor *= 1.5
    End Sub

    Private Sub c1p_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c1p.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None

        End If
    End Sub

    Private Sub c1p_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles c1p.DragDrop
        ' The dropped text is put in double quotes, so abc becomes apri "abc".
        Esegui_macro("apri """ & e.Data.GetData(DataFormats.Text) & """")
    End Sub

   
End Class
