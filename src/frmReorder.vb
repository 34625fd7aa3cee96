''' <summary>
''' Fee-by-phase table of the statements (disegna_tabella). The user moves the rows in the grid; OK
''' rebuilds the statements in that order (Riordina_tabella).
''' </summary>
Public Class frmReorder

    Private Sub frmReorder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        disegna_tabella()
    End Sub

    ''' <summary>Ticked, the zero amounts are left blank.</summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        disegna_tabella()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Riordina_tabella()
        Close()
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click
        Close()
    End Sub

    Private Sub frmReorder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
