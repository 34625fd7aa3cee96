''' <summary>
''' A dialog that edits five phase flags of the active parcel through the Check1 boxes. Load copies
''' the stored flags into the boxes, and Label3 writes them back, marks the active item empty or
''' filled, flags the session as changed, refreshes the views through macros and closes. Escape and
''' Label6 close without saving.
''' </summary>
Friend Class frmFasi494
	Inherits System.Windows.Forms.Form

	Private Sub frmFasi494_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Select Case KeyAscii
			' Character code 10, as sent by Ctrl+Enter, saves first and then runs the insert macro
			' for the active item.
			Case System.Windows.Forms.Keys.LineFeed
				Label3_Click(Me, Nothing)
				Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
	End Sub

	Private Sub frmFasi494_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Check1(0).Checked = Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_1
		Check1(1).Checked = Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_2
		Check1(2).Checked = Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_3
		Check1(3).Checked = Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_4
		Check1(4).Checked = Lavoro.parcelle(Lavoro.parcella_attiva).Fasi_5
	End Sub

	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim somma_fasi As Short
		With Lavoro.parcelle(Lavoro.parcella_attiva)
			' CheckState is stored, so an indeterminate box is kept apart from a checked one.
			.Fasi_1 = Check1(0).CheckState
			.Fasi_2 = Check1(1).CheckState
			.Fasi_3 = Check1(2).CheckState
			.Fasi_4 = Check1(3).CheckState
			.Fasi_5 = Check1(4).CheckState
			somma_fasi = .Fasi_1 + .Fasi_2 + .Fasi_3 + .Fasi_4 + .Fasi_5
		End With
		' If no phase is set, the item is marked empty and withdrawn from insertion.
		If somma_fasi > 0 Then
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
		Else
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
		End If
		sessione_modificata = True
		sessione_autosalvata = False
		' This comes after the reset; with Auto_insert only a non-empty item is inserted.
		If Auto_insert AndAlso somma_fasi > 0 Then
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
		End If
		' The parcel view is refreshed only for an inserted item, while the list is always
		' refreshed.
		If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
			Esegui_macro(".mostra parcella attiva")
		End If
		Esegui_macro(".mostra lista")
		Me.Close()
	End Sub

	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		Me.Close()
	End Sub

	Private Sub _Label1_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_4.Click
		'Seleziona -tutte le prestazioni-
		Check1(0).Checked = True
		Check1(1).Checked = True
		Check1(2).Checked = True
		Check1(3).Checked = True
		Check1(4).Checked = True
	End Sub
End Class
