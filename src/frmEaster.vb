''' <summary>
''' The plainest window: it closes on a click.
''' </summary>
Public Class frmEaster

    Private Sub frmEaster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, Label1.Click
        Close()
    End Sub
End Class
