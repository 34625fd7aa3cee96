''' <summary>
''' Starts the program and checks that the summary is statement 1, then shows the intro window
''' modally from the main window and checks both the licensee text it displays and that it closes on
''' its own within a set time.
''' </summary>
Public Class StartTest
    <Fact>
    Public Sub TheProgramStartsOnTheSummary()
        Program.Start()
        Program.Do(Sub()
                       Assert.True(Lavoro.parcelle.Count >= 1)
                       Assert.Equal("R000", Lavoro.parcelle(1).tipo)
                   End Sub)
    End Sub

    ''' <summary>The start window shows the licensee (here the demo) and goes by itself.</summary>
    <Fact>
    Public Sub TheIntroShowsTheLicenseeAndClosesByItself()
        Dim shown As String = Nothing
        Program.Answer(Of frmIntro)(Sub(f)
                                        shown = f.Label3.Text & " " & f.Label4.Text
                                        ' This timer closes the intro only after 5 s, past the 4.5
                                        ' s upper bound, so it ends a hang without letting a late
                                        ' close pass.
                                        Dim late As New Windows.Forms.Timer With {.Interval = 5000, .Enabled = True}
                                        AddHandler late.Tick, Sub()
                                                                  late.Dispose()
                                                                  f.Close()
                                                              End Sub
                                    End Sub)
        Dim t0 = Environment.TickCount
        Program.Do(Sub() Call New frmIntro().ShowDialog(Program.Main))
        Assert.Equal("Programma BELLANIX Versione dimostrativa", Left(shown, 40))
        Assert.InRange(Environment.TickCount - t0, 1000, 4500)
    End Sub
End Class
