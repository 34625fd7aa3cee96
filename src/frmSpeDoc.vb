''' <summary>
''' Documented expenses of the active statement (eSpese_documentate); none is an empty row.
''' </summary>
Public Class frmSpeDoc

    Private Sub frmSpeDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = Format(Lavoro.parcelle(Lavoro.parcella_attiva).eSpese_documentate, "#,##0.00")
        Text1.Select()
        Text1.SelectAll()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Text1.Text = Substr(".", "", Text1.Text)
        Lavoro.parcelle(Lavoro.parcella_attiva).eSpese_documentate = EvalExpression(CompileExpression(Text1.Text))
        T_Chiudi_form(Lavoro.parcelle(Lavoro.parcella_attiva).eSpese_documentate > 0)
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Text1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' A typed dot is the decimal comma: dots are stripped as grouping marks before evaluating.
        If e.KeyChar = "." Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Enter evaluates the expression in the box, Esc closes.
    ''' </summary>
    Private Sub frmSpeDoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Valuta_importo(Text1)
                e.Handled = True
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmSpeDoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
