''' <summary>
''' Surcharges in percent of art.21 L.143/1949 on the active statement (art_21_1 to art_21_3, in
''' the order the sheet prints them); all zero is an empty row.
''' </summary>
Public Class frmArt21

    ''' <summary>
    ''' Each percent is shown with at most two decimals, in the same order as art_21_1 to art_21_3;
    ''' the first box gets the focus with its text selected.
    ''' </summary>
    Private Sub frmArt21_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Lavoro.parcelle(Lavoro.parcella_attiva)
            Text1.Text = Format(.art_21_1, "0.##")
            Text2.Text = Format(.art_21_2, "0.##")
            Text3.Text = Format(.art_21_3, "0.##")
        End With
        Text1.Select()
        Text1.SelectAll()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        With Lavoro.parcelle(Lavoro.parcella_attiva)
            ' Each box is evaluated the same way (Substr, then compile and evaluate), and the
            ' three fields are written before the emptiness test below reads them.
            .art_21_1 = EvalExpression(CompileExpression(Substr(".", "", Text1.Text)))
            .art_21_2 = EvalExpression(CompileExpression(Substr(".", "", Text2.Text)))
            .art_21_3 = EvalExpression(CompileExpression(Substr(".", "", Text3.Text)))
            ' Any positive percent keeps the row: for example 0, 0 and 10 give True, while 0, 0
            ' and 0 give False.
            T_Chiudi_form(.art_21_1 > 0 Or .art_21_2 > 0 Or .art_21_3 > 0)
        End With
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Text_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress, Text2.KeyPress, Text3.KeyPress
        ' One handler serves all three boxes, so a typed dot becomes a comma in each of them.
        If e.KeyChar = "." Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Enter saves, Esc closes.
    ''' </summary>
    Private Sub frmArt21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Enter is marked handled so the focused box does not receive it, then Label3_Click
            ' saves and closes the form.
            Case Chr(13)
                e.Handled = True
                Label3_Click(Me, Nothing)
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmArt21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl-key handling is delegated, with the save routine passed as the callback.
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
