' Dialog that copies five flags, ww.F494(1) to (5), onto five checkboxes when it loads, then
' closes setting ww.indice to show how it was left: -3 discards edits, while -2 and 1 first write
' the checkbox states back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPROINT02
	Inherits System.Windows.Forms.Form
	Private Sub frmPROINT02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' F494 index n maps to _Check1_(n-1).
		_Check1_0.Checked = ww.F494(1)
		_Check1_1.Checked = ww.F494(2)
		_Check1_2.Checked = ww.F494(3)
		_Check1_3.Checked = ww.F494(4)
		_Check1_4.Checked = ww.F494(5)
	End Sub
	''' <summary>
	''' The checkboxes are not copied back here, so ww.F494 keeps its loaded values.
	''' </summary>
	Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
		ww.indice = -3
		Me.Close()
	End Sub
	Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
		ww.F494(1) = _Check1_0.Checked
		ww.F494(2) = _Check1_1.Checked
		ww.F494(3) = _Check1_2.Checked
		ww.F494(4) = _Check1_3.Checked
		ww.F494(5) = _Check1_4.Checked
		ww.indice = -2
		Me.Close()
	End Sub
	Private Sub Label6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.Click
		ww.F494(1) = _Check1_0.Checked
		ww.F494(2) = _Check1_1.Checked
		ww.F494(3) = _Check1_2.Checked
		ww.F494(4) = _Check1_3.Checked
		ww.F494(5) = _Check1_4.Checked
		ww.indice = 1
		Me.Close()
	End Sub
	''' <summary>
	''' This only ticks the boxes; ww.F494 changes only if Label3 or Label6 is clicked afterwards.
	''' </summary>
	Private Sub _Label1_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_4.Click
		_Check1_0.Checked = True
		_Check1_1.Checked = True
		_Check1_2.Checked = True
		_Check1_3.Checked = True
		_Check1_4.Checked = True
	End Sub
End Class
