''' <summary>
''' Start window after the licence check: version and licensee, or the demo notice. It closes by
''' itself on its timer, or on a click or a key.
''' </summary>
Public Class frmIntro

    Private Sub frmIntro_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label2.Text = "Versione " & My.Application.Info.Version.ToString
        Label3.Text = nome
        Label4.Text = IVA
        If demo Then Label4.Text = IVA & vbCrLf & "Gli importi delle opere sono stabiliti casualmente dal programma."
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Close()
    End Sub

    Private Sub frmIntro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, Label1.Click, Label2.Click, Label3.Click, Label4.Click, Me.KeyDown
        Close()
    End Sub
End Class
