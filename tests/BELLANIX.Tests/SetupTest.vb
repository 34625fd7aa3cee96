''' <summary>
''' Flips two layout preferences through the frmSetup and frmPreferenze dialogs, each answered
''' before it opens and confirmed with Label3. The test then puts the in-memory flags back to their
''' old values and calls Registry(), so the asserts pass only if the dialogs wrote the flipped
''' values to the settings store. Finally writes the original values back with SaveSetting and
''' reloads them, even on failure.
''' </summary>
Public Class SetupTest
    ''' <summary>What ? > Preferenze and the hidden Lavoro > Preferenze save is what Registry() reads at start.</summary>
    <Fact>
    Public Sub ThePreferencesSavedAreReadBackAtStart()
        Dim yellow, numpag As Boolean
        ' The original values are read on the UI thread and are used both to flip the checkboxes
        ' and to restore them.
        Program.Do(Sub()
                       yellow = Show_yellow
                       numpag = Inserisci_numpag
                   End Sub)
        Try
            Program.Answer(Of frmSetup)(Sub(f)
                                            f.CheckBox2.Checked = Not yellow
                                            Program.Click(f.Label3)
                                        End Sub)
            Program.Answer(Of frmPreferenze)(Sub(f)
                                                 f.chkNumPage.Checked = Not numpag
                                                 Program.Click(f.Label3)
                                             End Sub)
            Program.Do(
                Sub()
                    Program.Main.PreferenzeToolStripMenuItem2.PerformClick()
                    Global.BELLANIX.My.MyProject.Forms.frmPreferenze.ShowDialog() ' what the hidden Lavoro > Preferenze does
                    ' The flags are reset here, so only a stored value can make the asserts below
                    ' pass.
                    Show_yellow = yellow
                    Inserisci_numpag = numpag
                    Registry()
                    Assert.Equal(Not yellow, Show_yellow)
                    Assert.Equal(Not numpag, Inserisci_numpag)
                End Sub)
        Finally
            Program.Do(Sub()
                           SaveSetting("BELLANIX", "Layout", "Yellow", yellow)
                           ' NumPage is written as the text "Vero" or "Falso", while Yellow is
                           ' passed as the Boolean itself.
                           SaveSetting("BELLANIX", "Layout", "NumPage", If(numpag, "Vero", "Falso"))
                           Registry()
                       End Sub)
        End Try
    End Sub
End Class
