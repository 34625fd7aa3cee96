''' <summary>
''' Lets the user edit surcharge flags Magg_4 to Magg_13 of the active parcella through checkboxes,
''' and keeps the active topic's empty and inserted state in step with them. Load copies the stored
''' flags into the boxes. Label3 writes them back, updates the topic, marks the session changed,
''' refreshes the views through macros and closes the form.
''' </summary>
Friend Class frmMagg494
	Inherits System.Windows.Forms.Form
    Private Sub frmMagg494_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyAscii 10 is a line feed, which WinForms sends for Ctrl+Enter; 27 is Escape.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case 10
                ' Saves and closes first, so the insert macro then works on the flags just written
                ' for the active topic.
                Label3_Click(Me, Nothing)
                modTExec.Esegui_macro("inserisci argomento " & Chr(34) & (Lavoro.argomento_attivo) & Chr(34) & " ")
            Case 27
                Me.Close()
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
    End Sub

    Private Sub frmMagg494_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Checkbox index i holds flag Magg_(i+1), so indexes 3 to 12 map to Magg_4 to Magg_13.
        Me.Check1(3).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_4
        Me.Check1(4).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_5
        Me.Check1(5).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_6
        Me.Check1(6).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_7
        Me.Check1(7).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_8
        Me.Check1(8).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_9
        Me.Check1(9).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_10
        Me.Check1(10).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_11
        Me.Check1(11).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_12
        Me.Check1(12).CheckState = Lavoro.parcelle.Item(Lavoro.parcella_attiva).Magg_13
    End Sub

	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim Mod_magg As Short
        With Lavoro.parcelle.Item(Lavoro.parcella_attiva)
            .Magg_4 = (Me.Check1(3).CheckState)
            .Magg_5 = (Me.Check1(4).CheckState)
            .Magg_6 = (Me.Check1(5).CheckState)
            .Magg_7 = (Me.Check1(6).CheckState)
            .Magg_8 = (Me.Check1(7).CheckState)
            .Magg_9 = (Me.Check1(8).CheckState)
            .Magg_10 = (Me.Check1(9).CheckState)
            .Magg_11 = (Me.Check1(10).CheckState)
            .Magg_12 = (Me.Check1(11).CheckState)
            .Magg_13 = (Me.Check1(12).CheckState)
            ' The sum also counts Magg_1 to Magg_3, which this form never sets. CheckState adds as
            ' Unchecked 0, Checked 1, Indeterminate 2: with the first three flags at zero and only
            ' Check1(5) checked, Mod_magg is 1 and the topic is not empty.
            Mod_magg = .Magg_1 + .Magg_2 + .Magg_3 + .Magg_4 + .Magg_5 + .Magg_6 + .Magg_7 + .Magg_8 + .Magg_9 + .Magg_10 + .Magg_11 + .Magg_12 + .Magg_13
        End With

		If Mod_magg > 0 Then
            Lavoro.parcelle.Item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
		Else
            ' With every flag at zero, the topic is marked empty and loses its inserted state.
            Lavoro.parcelle.Item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
            Lavoro.parcelle.Item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
		End If
		sessione_modificata = True
		sessione_autosalvata = False
		' This runs after the empty branch; with Auto_insert only a non-empty topic is inserted.
		If Auto_insert = True AndAlso Mod_magg > 0 Then
			Lavoro.parcelle.Item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
		End If
		' Only an inserted topic redraws the active parcella, while the list is refreshed every
		' time.
		If Lavoro.parcelle.Item(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
			Esegui_macro(".mostra parcella attiva")
		End If
		Esegui_macro(".mostra lista")
		Me.Close()
	End Sub
	
	''' <summary>
	''' Closes without writing the checkboxes back, so any changes are discarded.
	''' </summary>
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		Me.Close()
	End Sub
End Class
