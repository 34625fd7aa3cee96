''' <summary>
''' Sends an ordinary command and a dot command through Program.Macro, then inspects frmConsole's
''' two list boxes inside Program.Do.
''' </summary>
Public Class ConsoleTest
    ''' <summary>Every command goes to the log; the history leaves out the internal ones (starting with ".").</summary>
    <Fact>
    Public Sub EveryCommandIsLogged()
        Dim log As frmConsole = Nothing
        Dim n1, n2 As Integer
        ' The starting counts let Skip look only at items these two commands add, whatever earlier
        ' tests left in the lists.
        Program.Do(Sub()
                       log = Global.BELLANIX.My.MyProject.Forms.frmConsole
                       n1 = log.ListBox1.Items.Count
                       n2 = log.ListBox2.Items.Count
                   End Sub)
        Program.Macro("zoom pagina")
        Program.Macro(".mostra lista")
        Program.Do(Sub()
                       Assert.Contains("zoom pagina", log.ListBox2.Items.Cast(Of String).Skip(n2))
                       Assert.Contains(".mostra lista", log.ListBox2.Items.Cast(Of String).Skip(n2))
                       Assert.Equal({"zoom pagina"}, log.ListBox1.Items.Cast(Of String).Skip(n1))
                       Assert.False(log.Visible)
                   End Sub)
    End Sub
End Class
