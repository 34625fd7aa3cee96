''' <summary>
''' Yellow hint window shown at start when the Yellow setting is on. It is modeless and closes on a
''' click; the main window closes it at the first key, wheel, resize, menu or command.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Owned by the main window, so it stays in front of it.
        Owner = frmTarifa
    End Sub

    Private Sub frmHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, Label1.Click, Label2.Click
        Close()
    End Sub
End Class
