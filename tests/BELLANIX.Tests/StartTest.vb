Public Class StartTest
    <Fact>
    Public Sub TheProgramStartsOnTheSummary()
        Program.Start()
        Program.Do(Sub()
                       Assert.True(Lavoro.parcelle.Count >= 1)
                       Assert.Equal("R000", Lavoro.parcelle(1).tipo)
                   End Sub)
    End Sub
End Class
