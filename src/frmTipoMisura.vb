''' <summary>
''' Kind of works of a measurement and accounting statement (Tipo_di_intervento 0 new building,
''' 1 repairs, 2 extensions, 3 ordinary maintenance) and the class other than 1a
''' (Classe_diversa_da_1a 0/1); the row always holds a choice.
''' </summary>
Public Class frmTipoMisura

    Private Function Tipi() As RadioButton()
        Return New RadioButton() {_Option1_0, _Option1_1, _Option1_2, _Option1_3}
    End Function

    Private Sub frmTipoMisura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Tipi()(Lavoro.parcelle(Lavoro.parcella_attiva).Tipo_di_intervento).Checked = True
        Check1.Checked = (Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = 1)
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        For i As Integer = 0 To 3
            If Tipi()(i).Checked Then Lavoro.parcelle(Lavoro.parcella_attiva).Tipo_di_intervento = i
        Next
        Lavoro.parcelle(Lavoro.parcella_attiva).Classe_diversa_da_1a = Check1.CheckState
        T_Chiudi_form(True)
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub frmTipoMisura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub frmTipoMisura_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
