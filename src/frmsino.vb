' A yes/no dialog that stores the answer in the shared Risposta flag and then closes. Callers read
' the flag once ShowDialog returns.
Imports VB = Microsoft.VisualBasic
Imports BELLANIX.modTARIFA
Friend Class frmSiNo
    Inherits System.Windows.Forms.Form

    Private Sub frmSiNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            ' Keys.S has the value of the uppercase letter code, and adding 32 gives the lowercase
            ' code, so both "S" and "s" answer yes. The same holds for "N" and "n" below.
            Case Keys.S, Keys.S + 32
                Risposta = True
                Me.Close()
            Case Keys.N, Keys.N + 32
                Risposta = False
                Me.Close()
        End Select
    End Sub

    Private Sub Label1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.DoubleClick
        ' Closing here sets no answer, so Risposta keeps whatever value it held before.
        Close()
    End Sub

    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        Risposta = True
        Close()
    End Sub

    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        Risposta = False
        Close()
    End Sub

End Class
