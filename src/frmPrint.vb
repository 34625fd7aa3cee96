Public Class frmPrint
    Private f As String
    Private arg_selezionato As Integer = 0


    Private Sub frmFoglio_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' A drop on the form only refits the page and runs no macro.
        c1p.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.FitToVisible
    End Sub

    Private Sub frmFoglio_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub frmFoglio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub


    Private Sub tsbParcellaSucc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Never goes past parcelle.Count, so on the last invoice it is shown again.
        If Lavoro.parcella_attiva < Lavoro.parcelle.Count Then Lavoro.parcella_attiva += 1
        Esegui_macro("mostra parcella " & Lavoro.parcella_attiva)
    End Sub

    Private Sub tsbRiepilogo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Esegui_macro("mostra riepilogo")
    End Sub

    Private Sub tsbParcellaPrec_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Numbering starts at 1, so nothing runs on the first invoice. parcella_attiva is not
        ' changed here.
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
        ' DoDragDrop blocks until the drop ends. The flag is cleared on every move, so one left
        ' press starts at most one drag.
        If mouseisdown Then
            c1p.DoDragDrop("MERDA", DragDropEffects.Copy)
        End If
        mouseisdown = False
    End Sub

    Private Sub c1p_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles c1p.DoubleClick
        ' Each double-click compounds the zoom: 1.0 becomes 1.5, then 2.25.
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
        ' The dropped text becomes the quoted argument of the apri macro.
        Esegui_macro("apri """ & e.Data.GetData(DataFormats.Text) & """")
    End Sub

   
End Class
