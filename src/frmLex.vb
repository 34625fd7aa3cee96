''' <summary>
''' Read-only list of the regulations the statements cite.
''' </summary>
Public Class frmLex

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Close()
    End Sub

    Private Sub frmLex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
