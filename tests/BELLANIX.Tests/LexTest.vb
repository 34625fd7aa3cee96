''' <summary>
''' Opens the regulations dialog from the menu and checks that its list includes DM 140/2012.
''' </summary>
Public Class LexTest
    <Fact>
    Public Sub TheManualMenuListsTheRegulations()
        Dim items As New List(Of String)
        ' This is queued before the click below because that click opens frmLex modally, and Do
        ' waits until no modal form is visible.
        Program.Answer(Of frmLex)(Sub(f)
                                      items.AddRange(f.List1.Items.Cast(Of String))
                                      Program.Click(f.Label3)
                                  End Sub)
        Program.Do(Sub() Program.Main.RiferimentiNormativiToolStripMenuItem.PerformClick())
        Assert.Contains(items, Function(s) s.StartsWith("DM 140/2012"))
    End Sub
End Class
