''' <summary>
''' Expenses in percent of the fee (art.13 L.143/1949, percentuale_spese_L143) of the active
''' statement, 0 to 60 %; the bar counts hundredths of a point and starts at 30 % when none is set.
''' </summary>
Public Class frmSpePerc

    Private Sub frmSpePerc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 > 0 Then
            HScrollBar1.Value = CInt(Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 * 100)
        Else
            HScrollBar1.Value = 3000
        End If
        HScrollBar1_ValueChanged(Me, Nothing)
    End Sub

    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        Label8.Text = Format(HScrollBar1.Value / 100, "0.00") & " %"
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Lavoro.parcelle(Lavoro.parcella_attiva).percentuale_spese_L143 = HScrollBar1.Value / 100
        T_Chiudi_form(HScrollBar1.Value > 0)
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter saves, Esc closes.
    ''' </summary>
    Private Sub frmSpePerc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                Label3_Click(Me, Nothing)
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmSpePerc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
