''' <summary>
''' The detailed engagement letter ("crea disciplinare"): Crea_disciplinare fills the chosen template,
''' by default Disciplinare.txt shipped beside the program, with the job's data.
''' </summary>
Public Class frmDisciplinare2

    Private Sub frmDisciplinare2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Text1.Text = "" Then Text1.Text = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Disciplinare.txt")
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        ofd1.FileName = Text1.Text
        If ofd1.ShowDialog() = DialogResult.OK Then Text1.Text = ofd1.FileName
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        If Not System.IO.File.Exists(Text1.Text) Then
            frmMsg.Label1.Text = "Modello non trovato : " & Text1.Text
            frmMsg.ShowDialog()
            Exit Sub
        End If
        Me.Close()
        Crea_disciplinare(Lavoro, Text1.Text)
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Me.Close()
    End Sub

    Private Sub frmDisciplinare2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
