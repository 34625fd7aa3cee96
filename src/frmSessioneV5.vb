''' <summary>
''' General data of the job (client, professional, works and their total amount) that heads every
''' sheet (Scrivi_intestazione); its row is OPE_OGGETTO of the summary. Linked statements take
''' their amount from the total, so every statement is redrawn.
''' </summary>
Public Class frmSessioneV5

    ''' <summary>
    ''' Each box receives its field of Lavoro; Label3_Click writes the fields back in the same
    ''' order.
    ''' </summary>
    Private Sub frmSessioneV5_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCli_denominazione.Text = Lavoro.Cliente.denominazione
        txtCli_titolo.Text = Lavoro.Cliente.titolo
        txtCli_ente.Text = Lavoro.Cliente.ente
        txtCli_indirizzo.Text = Lavoro.Cliente.indirizzo
        txtCli_cap.Text = Lavoro.Cliente.cap
        txtCli_localita.Text = Lavoro.Cliente.località
        txtCli_fisco.Text = Lavoro.Cliente.fisco
        txtCli_iva.Text = Lavoro.Cliente.iva
        txtCli_delibera.Text = Lavoro.Cliente.delibera
        chkCli_pubblico.Checked = Lavoro.Cliente.pubblico
        txtPro_denominazione.Text = Lavoro.Professionista.denominazione
        txtPro_indirizzo.Text = Lavoro.Professionista.indirizzo
        txtPro_cap.Text = Lavoro.Professionista.cap
        txtPro_localita.Text = Lavoro.Professionista.località
        txtPro_fisco.Text = Lavoro.Professionista.fisco
        txtPro_iva.Text = Lavoro.Professionista.iva
        txtPro_albo.Text = Lavoro.Professionista.albo
        txtPro_num_iscrizione.Text = Lavoro.Professionista.num_iscrizione
        txtPro_polizza.Text = Lavoro.Professionista.polizza
        txtOpe_denominazione.Text = Lavoro.Denominazione_lavoro
        txtOpe_indirizzo.Text = Lavoro.indirizzo
        txtOpe_citta.Text = Lavoro.città
        txtOpe_provincia.Text = Lavoro.provincia
        ' The box shows the evaluated total with thousands grouping and two decimals, not the
        ' formula it came from; Command1 brings the formula back.
        Text1.Text = Format(Lavoro.eImporto_delle_opere, "#,##0.00")
        txtCosto_copia.Text = Format(Lavoro.costo_copia, "#,##0.00")
        txtDescrizione_prestazioni.Text = Lavoro.Descrizione_prestazioni
        txtData.Text = Lavoro.Data
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim importo, costo As Decimal
        Dim testi As String = ""

        ' The cleaned text is written back into the box, so Formula_delle_opere below stores it in
        ' that cleaned form.
        Text1.Text = Substr(".", "", Text1.Text)
        importo = EvalExpression(CompileExpression(Text1.Text))
        ' Only a changed amount is replaced, so confirming the other data keeps the total.
        If demo And importo > 0 And importo <> Lavoro.eImporto_delle_opere Then
            frmMsg.Label1.Text = "In modalità DEMO l'importo delle opere è stabilito casualmente dal programma"
            frmMsg.ShowDialog()
            ' Rnd returns a value from 0 up to but not including 1, so the random amount is at
            ' least 0 and below 2,500,000 before Euro is applied.
            importo = Euro(2500000 * Rnd())
        End If
        ' The copy cost is evaluated the same way as the total but is never randomized.
        costo = EvalExpression(CompileExpression(Substr(".", "", txtCosto_copia.Text)))

        Lavoro.Cliente.denominazione = txtCli_denominazione.Text
        Lavoro.Cliente.titolo = txtCli_titolo.Text
        Lavoro.Cliente.ente = txtCli_ente.Text
        Lavoro.Cliente.indirizzo = txtCli_indirizzo.Text
        Lavoro.Cliente.cap = txtCli_cap.Text
        Lavoro.Cliente.località = txtCli_localita.Text
        Lavoro.Cliente.fisco = txtCli_fisco.Text
        Lavoro.Cliente.iva = txtCli_iva.Text
        Lavoro.Cliente.delibera = txtCli_delibera.Text
        Lavoro.Cliente.pubblico = chkCli_pubblico.Checked
        Lavoro.Professionista.denominazione = txtPro_denominazione.Text
        Lavoro.Professionista.indirizzo = txtPro_indirizzo.Text
        Lavoro.Professionista.cap = txtPro_cap.Text
        Lavoro.Professionista.località = txtPro_localita.Text
        Lavoro.Professionista.fisco = txtPro_fisco.Text
        Lavoro.Professionista.iva = txtPro_iva.Text
        Lavoro.Professionista.albo = txtPro_albo.Text
        Lavoro.Professionista.num_iscrizione = txtPro_num_iscrizione.Text
        Lavoro.Professionista.polizza = txtPro_polizza.Text
        Lavoro.Denominazione_lavoro = txtOpe_denominazione.Text
        Lavoro.indirizzo = txtOpe_indirizzo.Text
        Lavoro.città = txtOpe_citta.Text
        Lavoro.provincia = txtOpe_provincia.Text
        ' In demo mode the stored amount can differ from the formula saved on the next line.
        Lavoro.eImporto_delle_opere = importo
        Lavoro.Formula_delle_opere = Text1.Text
        Lavoro.costo_copia = costo
        Lavoro.Descrizione_prestazioni = txtDescrizione_prestazioni.Text
        Lavoro.Data = txtData.Text

        ' Only the form's direct child controls are scanned; the two amount boxes are left out
        ' because their amounts are tested on their own.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox AndAlso c IsNot Text1 AndAlso c IsNot txtCosto_copia Then testi &= Trim(c.Text)
        Next
        ' For example, if every box is blank and both amounts are 0, the row becomes empty and is
        ' taken off the sheet; any non-blank text or any positive amount keeps it.
        If testi <> "" Or importo > 0 Or costo > 0 Then
            Lavoro.parcelle(1).argomenti("OPE_OGGETTO").vuoto = False
        Else
            Lavoro.parcelle(1).argomenti("OPE_OGGETTO").vuoto = True
            Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito = False
        End If
        sessione_modificata = True
        sessione_autosalvata = False
        ' This runs after the emptiness test, so with Auto_insert on the row is marked inserted
        ' even when it has just been found empty.
        If Auto_insert Then
            Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito = True
        End If
        ' The full redraw runs only for an inserted row; the list is refreshed in every case.
        If Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            Esegui_macro(".mostra tutto")
        End If
        Esegui_macro(".mostra lista")
        Me.Close()
    End Sub

    Private Sub Label5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' Text1 receives the saved expression in place of its value, so the user can edit how the
        ' total is made up.
        Text1.Text = Lavoro.Formula_delle_opere
        Text1.SelectAll()
    End Sub

    Private Sub Importo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress, txtCosto_copia.KeyPress
        ' A typed dot is the decimal comma: dots are stripped as grouping marks before evaluating.
        If e.KeyChar = "." Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Enter in an amount box evaluates its expression, Esc closes.
    ''' </summary>
    Private Sub frmSessioneV5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(13)
                ' Enter in any other box is not handled here, so it reaches that box as usual.
                If ActiveControl Is Text1 Or ActiveControl Is txtCosto_copia Then
                    Valuta_importo(ActiveControl)
                    e.Handled = True
                End If
            Case Chr(27)
                Me.Close()
        End Select
    End Sub

    Private Sub frmSessioneV5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+Enter saves and inserts the row; read here, as under Mono it types Enter, not a line feed.
        If e.KeyCode = Keys.Enter And e.Control Then
            ' Suppressing the key press keeps the form's KeyPress handler from also acting on this
            ' Enter.
            e.SuppressKeyPress = True
            Label3_Click(Me, Nothing)
            ' The insert macro runs after Label3_Click has saved the data, so the inserted row
            ' shows the new values.
            Esegui_macro("inserisci argomento ""OPE_OGGETTO"" ")
        End If
    End Sub
End Class
