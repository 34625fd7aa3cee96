Option Strict Off
Option Explicit On
''' <summary>
''' Extract by phase (OPE_WIZ_ESTRAI_PER_FASI dropped on the summary): keeps in every statement only
''' the phases ticked here (Separa_fasi), removing the statements left without any when Check2 is
''' ticked, then reports the counts and redraws all.
''' </summary>
Friend Class frmCategorieOpere
	Inherits System.Windows.Forms.Form

	Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
		Dim j As Integer
		parcelle_eliminate = 0
		parcelle_invariate = 0
		' From the last statement down, so a removal does not shift the ones still to be seen.
		For j = Lavoro.parcelle.Count To 2 Step -1
			Separa_fasi(Lavoro, j, -CInt(_Check1_0.Checked), -CInt(_Check1_1.Checked), -CInt(_Check1_2.Checked), -CInt(_Check1_3.Checked), -CInt(_Check1_4.Checked), -CInt(_Check1_5.Checked), Check2.Checked)
		Next j
		sessione_modificata = True
		sessione_autosalvata = False
		Me.Close()
		frmMsg.Label1.Text = "Prestazioni eliminate : " & parcelle_eliminate & " - prestazioni non divise per fasi, lasciate invariate : " & parcelle_invariate
		frmMsg.ShowDialog()
		Esegui_macro(".mostra tutto")
	End Sub

	Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
		Me.Close()
	End Sub

	Private Sub _Label1_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Label1_4.Click
		For Each c As CheckBox In New CheckBox() {_Check1_0, _Check1_1, _Check1_2, _Check1_3, _Check1_4, _Check1_5}
			c.Checked = True
		Next
	End Sub

	Private Sub frmCategorieOpere_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then Me.Close()
	End Sub
End Class
