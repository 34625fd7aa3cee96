' Menu handlers for the tariff window that turn each command into a text command passed to
' Esegui_macro, such as showing, copying, saving or removing entries and printing. They read
' Lavoro.parcelle and Lavoro.parcella_attiva, where index 1 is the summary and entries run from 1
' to parcelle.Count. Guards check those indexes before a command is sent. Feedback goes through
' the shared frmMsg dialog, and confirmations go through frmSiNo, whose shared Risposta flag is
' read once ShowDialog returns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports BELLANIX.modTARIFA
Imports C1.C1Preview
Partial Public Class frmTarifa
    Inherits System.Windows.Forms.Form

    Private Sub StampaTuttoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaTuttoToolStripMenuItem.Click
        Try
            ' Any exception raised while printing is discarded, so a failed print leaves the
            ' window as it was and shows no message.
            T_Stampa_tutto()
        Catch
        End Try
    End Sub
    Private Sub EsportaInMSWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        T_Stampa_tutto()
    End Sub
    Private Sub EsportaInAdobePDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        T_Stampa_tutto()
    End Sub
    Private Sub PreferenzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeToolStripMenuItem.Click
        frmPreferenze.ShowDialog()
    End Sub
    Private Sub EliminaTutteLePrestazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaTutteLePrestazioniToolStripMenuItem.Click
        ' A count of 1 means only the summary exists, so no entries can be removed.
        If Lavoro.parcelle.Count = 1 Then
            frmMsg.Label1.Text = "Non esistono prestazioni da eliminare."
            frmMsg.ShowDialog()
        Else
            Esegui_macro("togli tutto")
        End If
    End Sub
    Private Sub SalvaLaPrestazioneCorrenteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaLaPrestazioneCorrenteToolStripMenuItem2.Click
        ' Index 1 is the summary, which cannot be saved on its own as an entry.
        If Lavoro.parcella_attiva = 1 Then
            frmMsg.Label1.Text = "Impossibile salvare solo il riepilogo delle prestazioni. Posizionatevi sulla prestazione da salvare."
            frmMsg.ShowDialog()
        Else
            ' Only on OK: on Cancel FileName still names the last file saved, the whole job.
            If sfd1.ShowDialog() = DialogResult.OK Then Esegui_macro("salva parcella attiva """ & sfd1.FileName & """")
        End If
    End Sub
    Private Sub EasterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmEaster.ShowDialog()
    End Sub
    Private Sub RiferimentiNormativiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiferimentiNormativiToolStripMenuItem.Click
        Try : frmHelp.Close() : Catch : End Try
        frmLex.ShowDialog()
    End Sub
    Private Sub c1p_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c1p.MouseWheel
        ' Each wheel step scales the zoom by 0.1% per unit of Delta: one notch forward (Delta 120)
        ' gives ×1.12, and one notch back (Delta -120) gives ×0.88.
        Dim newzf = c1p.ZoomFactor * (1 + 0.001 * e.Delta)
        ' The zoom cannot go below 1, so zooming out stops at the base size.
        If newzf < 1 Then newzf = 1
        Try
            ' Zoom changes only while CTRL_premuto is set. Any exception from setting ZoomFactor
            ' is discarded.
            If CTRL_premuto Then c1p.ZoomFactor = newzf
        Catch 'ingurgita eventuali eccezioni
        End Try
    End Sub
    Private Sub DuplicaLaPrestazioneCorrenteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplicaLaPrestazioneCorrenteToolStripMenuItem1.Click
        ' With only the summary present there is nothing to copy, and the handler exits before the
        ' redisplay at the end.
        If Lavoro.parcelle.Count = 1 Then
            frmMsg.Label1.Text = "Non esistono ancora prestazioni da duplicare."
            frmMsg.ShowDialog()
            Exit Sub
        End If
        If Lavoro.parcella_attiva > 1 Then
            Esegui_macro("copia parcella attiva")
            frmMsg.Label1.Text = "Prestazione duplicata. E' l'ultima nel riepilogo."
            frmMsg.ShowDialog()
        Else
            frmMsg.Label1.Text = "Impossibile duplicare il riepilogo delle prestazioni. Posizionatevi sulla prestazione da duplicare."
            frmMsg.ShowDialog()
        End If
        ' This runs whether or not the copy happened, so the view is refreshed in both cases.
        Esegui_macro("mostra parcella attiva")
    End Sub
    Private Sub EliminaLaPrestazioneCorrenteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaLaPrestazioneCorrenteToolStripMenuItem1.Click
        If Lavoro.parcelle.Count = 1 Then
            frmMsg.Label1.Text = "Non esistono prestazioni da eliminare."
            frmMsg.ShowDialog()
        Else
            If Lavoro.parcella_attiva = 1 Then
                frmMsg.Label1.Text = "Impossibile eliminare il riepilogo delle prestazioni. Posizionatevi sulla prestazione da eliminare."
                frmMsg.ShowDialog()
            Else
                frmSiNo.Label1.Text = "Siete sicuri di rimuovere questa prestazione ?"
                frmSiNo.ShowDialog()
                ' The index is sent as text, for example "togli parcella 3". Risposta keeps its
                ' earlier value if frmSiNo closes without an answer.
                If Risposta = True Then Esegui_macro("togli parcella " & Lavoro.parcella_attiva)
            End If
        End If
    End Sub
    Private Sub TornaAlRiepilogoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TornaAlRiepilogoToolStripMenuItem.Click
        Esegui_macro("mostra riepilogo")
    End Sub
    Private Sub label1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label1.DoubleClick
        Esegui_macro("mostra riepilogo")
    End Sub
    Private Sub PrestazionePrecedenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrestazionePrecedenteToolStripMenuItem.Click
        ' Index 1 is the first position, so there is nothing before it.
        If Lavoro.parcella_attiva > 1 Then
            Esegui_macro("mostra parcella " & (Lavoro.parcella_attiva - 1))
        Else
            frmMsg.Label1.Text = "Non ci sono altre prestazioni prima di questa"
            frmMsg.ShowDialog()
        End If
    End Sub
    Private Sub PrestazioneSuccessivaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrestazioneSuccessivaToolStripMenuItem.Click
        ' parcelle.Count is also the last valid index, so the next step is allowed only while
        ' below it.
        If Lavoro.parcella_attiva < Lavoro.parcelle.Count Then
            Esegui_macro("mostra parcella " & (Lavoro.parcella_attiva + 1))
        Else
            frmMsg.Label1.Text = "Non ci sono altre prestazioni dopo questa"
            frmMsg.ShowDialog()
        End If
    End Sub
    Private Sub ValAllultimaPrestazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValAllultimaPrestazioneToolStripMenuItem.Click
        ' With only the summary present, Count is 1 and the summary is shown.
        Esegui_macro("mostra parcella " & Lavoro.parcelle.Count)
    End Sub
    Private Sub DiagnosticaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TheVersion As System.OperatingSystem
        TheVersion = Environment.OSVersion
        ' The relative path resolves against the current working directory, and an existing file
        ' there is overwritten.
        Dim s As New System.IO.StreamWriter("SystemShot.txt")
        s.WriteLine("System version : " & TheVersion.VersionString)
        ' The machine name and the processor count are written on one line, separated by " - ".
        s.WriteLine(Environment.MachineName & " - " & Environment.ProcessorCount)
        s.Close()
    End Sub
    Private Sub PreferenzeToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreferenzeToolStripMenuItem2.Click
        frmSetup.ShowDialog()
    End Sub

    Private Sub MenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStrip1.Click
        ' Any click on the menu bar closes the help window. Any exception raised by Close is
        ' discarded.
        Try : frmHelp.Close() : Catch : End Try
    End Sub
End Class
