''' <summary>
''' Partial amount of the works of the active statement (eImporto_parziale) and what it stands for
''' (motivo_importo_parziale: 0 SAL, 1 works designed and not built, 2 works of this phase).
''' </summary>
Public Class frmImpSAL

    Private Function Motivi() As RadioButton()
        Return New RadioButton() {_Option1_0, _Option1_1, _Option1_2}
    End Function

    Private Sub frmImpSAL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Lavoro.parcelle(Lavoro.parcella_attiva)
            Label1.Text = "Importo parziale delle opere, su un importo totale di € " & Format(.eImporto_delle_opere, "#,##0.00")
            Text1.Text = Format(.eImporto_parziale, "#,##0.00")
            Motivi()(.motivo_importo_parziale).Checked = True
        End With
        Text1.Select()
        Text1.SelectAll()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim a As Decimal

        Text1.Text = Substr(".", "", Text1.Text)
        a = EvalExpression(CompileExpression(Text1.Text))
        If demo = True Then
            frmMsg.Label1.Text = "In modalità DEMO l'importo delle opere è stabilito casualmente dal programma"
            frmMsg.ShowDialog()
            a = Euro(2500000 * Rnd())
        End If

        Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_parziale = a
        For i As Integer = 0 To 2
            If Motivi()(i).Checked Then Lavoro.parcelle(Lavoro.parcella_attiva).motivo_importo_parziale = i
        Next
        T_Chiudi_form(a > 0)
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
    Private Sub frmImpSAL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Valuta_importo(Text1)
                e.Handled = True
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmImpSAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
