''' <summary>
''' Description of the active statement (the .riferimenti printed under its subject); one dialog
''' for every prefix, the row being Lavoro.argomento_attivo.
''' </summary>
Public Class frmRiferimenti

    Private Sub frmRiferimenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).riferimenti
        Text1.SelectAll()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Lavoro.parcelle(Lavoro.parcella_attiva).riferimenti = Text1.Text
        ' An empty text leaves nothing to print, so the row is emptied and taken off the sheet.
        T_Chiudi_form(Trim(Text1.Text) <> "")
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter starts a new line of the text, Esc closes.
    ''' </summary>
    Private Sub frmRiferimenti_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub frmRiferimenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        T_Salva_e_inserisci(e, Sub() Label3_Click(Me, Nothing))
    End Sub
End Class
