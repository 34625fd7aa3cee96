''' <summary>
''' Kind of court appraisal of a CTU statement (tipo_Ctu 1 to 9, as the sheet describes them);
''' no choice is an empty row.
''' </summary>
Public Class frmTipoCTU

    ''' <summary>
    ''' Slot 0 is Nothing, so the index equals the stored tipo_Ctu value 1 to 9. A new array is
    ''' built on each call.
    ''' </summary>
    Private Function Tipi() As RadioButton()
        Return New RadioButton() {Nothing, _Option1_1, _Option1_2, _Option1_3, _Option1_4, _Option1_5, _Option1_6, _Option1_7, _Option1_8, _Option1_9}
    End Function

    Private Sub frmTipoCTU_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For i As Integer = 1 To 9
            ' Each button is checked only when its index matches. A tipo_Ctu of 0 leaves all nine
            ' unchecked.
            Tipi()(i).Checked = (Lavoro.parcelle(Lavoro.parcella_attiva).tipo_Ctu = i)
        Next
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' The reset makes "nothing checked" save as 0. If several buttons were checked, the
        ' highest index would win.
        Lavoro.parcelle(Lavoro.parcella_attiva).tipo_Ctu = 0
        For i As Integer = 1 To 9
            If Tipi()(i).Checked Then Lavoro.parcelle(Lavoro.parcella_attiva).tipo_Ctu = i
        Next
        ' With option 4 checked, 4 is stored and True is passed; with none checked, 0 is stored
        ' and False is passed.
        T_Chiudi_form(Lavoro.parcelle(Lavoro.parcella_attiva).tipo_Ctu > 0)
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub frmTipoCTU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub frmTipoCTU_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
