''' <summary>
''' Increments of a site safety statement (Magg_1 to Magg_3, tab.B2 of DM 4.4.2001); frmMagg494
''' edits the surcharges Magg_4 to Magg_13. None ticked is an empty row.
''' </summary>
Public Class frmIntegr494

    Private Sub frmIntegr494_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Check1 index n is Magg_(n+1).
        Check1(0).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Magg_1
        Check1(1).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Magg_2
        Check1(2).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Magg_3
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        With Lavoro.parcelle(Lavoro.parcella_attiva)
            .Magg_1 = Check1(0).CheckState
            .Magg_2 = Check1(1).CheckState
            .Magg_3 = Check1(2).CheckState
            T_Chiudi_form(.Magg_1 + .Magg_2 + .Magg_3 > 0)
        End With
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub frmIntegr494_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub frmIntegr494_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
