''' <summary>
''' Lets the user set the active parcel's judicial complexity with a horizontal scroll bar, where
''' the bar value is the complexity in thousandths. On load, the stored complexity is copied into
''' the bar, and when the "GIU_CATEGORIA" argument is inserted the form shows G_min, G_max and a
''' value interpolated between them. Scrolling recomputes that preview. Clicking Label3 or pressing
''' Enter saves the bar value, flags the session as modified and not autosaved, and runs macros to
''' refresh the display. Clicking Label5 or pressing Escape closes without saving.
''' </summary>
Public Class frmComplessita

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' The bar value is divided by 1000 before Euro, so a bar value of 750 is stored from 0.75.
        Lavoro.parcelle.item(Lavoro.parcella_attiva).Complessità_giudiziale = Euro(HScrollBar1.Value / 1000)
        sessione_modificata = True
        sessione_autosalvata = False
        ' aggiorno eventualmente l'inserimento
        If Auto_insert Then
            Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
        End If
        If Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
            Esegui_macro(".mostra parcella attiva")     ' aggiorno la ricerca della missing
        End If
        ' The list is refreshed whether or not the argument is inserted.
        Esegui_macro(".mostra lista")
        Close()
    End Sub

    Private Sub frmComplessita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Is = Chr(27)
                Close()
            Case Is = Chr(13)           ' premuto enter = OK
                ' Enter repeats exactly the Label3 confirm path.
                Lavoro.parcelle.item(Lavoro.parcella_attiva).Complessità_giudiziale = Euro(HScrollBar1.Value / 1000)
                sessione_modificata = True
                sessione_autosalvata = False
                ' aggiorno eventualmente l'inserimento
                If Auto_insert Then
                    Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
                End If
                If Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
                    Esegui_macro(".mostra parcella attiva")     ' aggiorno la ricerca della missing
                End If
                Esegui_macro(".mostra lista")
                Close()
        End Select
    End Sub

    Private Sub frmComplessita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zero or negative complexity falls back to 500, the bar's 0.5 point. Otherwise the value
        ' is scaled by 1000 and CInt rounds it.
        If Lavoro.parcelle.item(Lavoro.parcella_attiva).Complessità_giudiziale > 0 Then
            HScrollBar1.Value = CInt(Lavoro.parcelle.item(Lavoro.parcella_attiva).Complessità_giudiziale * 1000)
        Else
            HScrollBar1.Value = 500
        End If
        If Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti("GIU_CATEGORIA").inserito Then
            Label9.Text = Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min
            Label10.Text = Lavoro.parcelle.item(Lavoro.parcella_attiva).G_max
            ' G holds the width of the range and is written back onto the parcel itself.
            Lavoro.parcelle.item(Lavoro.parcella_attiva).G = (Lavoro.parcelle.item(Lavoro.parcella_attiva).G_max - Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min)
            ' Linear interpolation: with G_min 10, G_max 30 and bar 500, the preview is 10 + 20 ×
            ' 0.5 = 20.
            Label8.Text = Quattro(Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min + (Lavoro.parcelle.item(Lavoro.parcella_attiva).G * Euro(HScrollBar1.Value / 1000)))
        Else
            Label9.Text = ""
            Label10.Text = ""
            Label8.Text = ""
        End If
    End Sub

    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        ' Only the labels and G change while scrolling. The stored complexity waits for
        ' confirmation.
        If Lavoro.parcelle.item(Lavoro.parcella_attiva).argomenti("GIU_CATEGORIA").inserito Then
            Label9.Text = Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min
            Label10.Text = Lavoro.parcelle.item(Lavoro.parcella_attiva).G_max
            Lavoro.parcelle.item(Lavoro.parcella_attiva).G = (Lavoro.parcelle.item(Lavoro.parcella_attiva).G_max - Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min)
            Label8.Text = Quattro(Lavoro.parcelle.item(Lavoro.parcella_attiva).G_min + (Lavoro.parcelle.item(Lavoro.parcella_attiva).G * Euro(HScrollBar1.Value / 1000)))
        Else
            Label9.Text = ""
            Label10.Text = ""
            Label8.Text = ""
        End If
    End Sub
End Class
