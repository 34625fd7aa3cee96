''' <summary>
''' Surcharge in percent for a particularly demanding works direction (art.17 L.143/1949,
''' Magg_DL_impegnativa) of the active statement; zero is an empty row.
''' </summary>
Public Class frmArt17

    ''' <summary>
    ''' Shows the stored percent with at most two decimals and selects the whole text, so the first
    ''' key typed replaces the old value.
    ''' </summary>
    Private Sub frmArt17_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = Format(Lavoro.parcelle(Lavoro.parcella_attiva).Magg_DL_impegnativa, "0.##")
        Text1.Select()
        Text1.SelectAll()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' The box may hold an expression as well as a number: its text passes through Substr and
        ' then the expression evaluator, and the result is stored before the form closes.
        Lavoro.parcelle(Lavoro.parcella_attiva).Magg_DL_impegnativa = EvalExpression(CompileExpression(Substr(".", "", Text1.Text)))
        ' Only a positive result counts as filled, so 0 or a negative result goes to T_Chiudi_form
        ' as False.
        T_Chiudi_form(Lavoro.parcelle(Lavoro.parcella_attiva).Magg_DL_impegnativa > 0)
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Enter saves, Esc closes.
    ''' </summary>
    Private Sub frmArt17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Marking Enter handled keeps it from reaching the box; saving then takes the same
            ' path as a click on Label3.
            Case Chr(13)
                e.Handled = True
                Label3_Click(Me, Nothing)
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmArt17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' T_Salva_e_inserisci receives the key together with the save routine to call.
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
