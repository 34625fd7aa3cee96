Option Strict Off
Option Explicit On
''' <summary>
''' First step of the integrated-design wizard (T_Coordinata_pubblico, T_Coordinata_privati): the
''' phases ww.fasi(1..5), ww.singolo and the works amount. Every way out moves ww.indice: 1 to the
''' main class step (frmPROINT01), -1 straight to site safety (frmPROINT02) when only safety
''' coordination is wanted, -3 cancels.
''' </summary>
Friend Class frmPROINT00
	Inherits System.Windows.Forms.Form

	Private Sub frmPROINT00_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' _Check1_n holds ww.fasi(n+1), as frmPROINT02 does with ww.F494.
		_Check1_0.Checked = ww.fasi(1)
		_Check1_1.Checked = ww.fasi(2)
		_Check1_2.Checked = ww.fasi(3)
		_Check1_3.Checked = ww.fasi(4)
		_Check1_4.Checked = ww.fasi(5)
		Check2.Checked = ww.singolo
		Label7.Text = "Importo complessivo delle opere (Dati generali dell'opera) : " & Format(Lavoro.eImporto_delle_opere, "#,##0.00") & " Euro"
	End Sub

	Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
		ww.fasi(1) = _Check1_0.Checked
		ww.fasi(2) = _Check1_1.Checked
		ww.fasi(3) = _Check1_2.Checked
		ww.fasi(4) = _Check1_3.Checked
		ww.fasi(5) = _Check1_4.Checked
		ww.singolo = Check2.Checked
		ww.eImporto_delle_opere = Lavoro.eImporto_delle_opere
		If ww.singolo Then ww.indice = -1 Else ww.indice = 1
		Me.Close()
	End Sub

	Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
		ww.indice = -3
		Me.Close()
	End Sub

	Private Sub _Label1_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Label1_4.Click
		_Check1_0.Checked = True
		_Check1_1.Checked = True
		_Check1_2.Checked = True
		_Check1_3.Checked = True
		_Check1_4.Checked = True
	End Sub

	Private Sub frmPROINT00_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.Escape Then Me.Close()
	End Sub

	Private Sub frmPROINT00_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Closed without a choice (Esc): the wizard is cancelled, or its loop would show this step again.
		If ww.indice = 0 Then ww.indice = -3
	End Sub
End Class
