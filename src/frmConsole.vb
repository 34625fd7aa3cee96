''' <summary>
''' Log of the commands: Esegui_macro writes to it whether it is shown or not. ListBox1 keeps the
''' history, ListBox2 every command; Label1 the statements, Label2 what is under the mouse.
''' </summary>
Public Class frmConsole

    ''' <summary>Closing only hides it, so the log goes on.</summary>
    Private Sub frmConsole_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub frmConsole_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
