' A short notice dialog that closes on a click of the form, its labels or its picture, or by
' itself after a delay based on the length of its text.
Imports VB = Microsoft.VisualBasic
Friend Class frmMsg
	Inherits System.Windows.Forms.Form
	Private Sub frmMsg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Click
		Me.Close()
	End Sub
	Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
		Me.Close()
	End Sub
	Private Sub Label1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.DoubleClick
		Me.Close()
	End Sub
	Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
		Me.Close()
	End Sub
	Private Sub Picture1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Picture1.Click
		Me.Close()
	End Sub
	Private Sub Label1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.TextChanged
		Timer1.Enabled = False
		' Each character allows 40 ms, so a 50-character message closes after 2000 ms. Turning the
		' timer off first restarts the countdown when the text changes.
		Timer1.Interval = Label1.Text.Length * 40
		Timer1.Enabled = True
	End Sub
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		Me.Close()
	End Sub
	Private Sub frmMsg_Invalidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated
		' A beep sounds every time the form is invalidated, not only when it first appears.
		Beep()
	End Sub
End Class
