' Lets the user pick a tender class from a combo box and writes the chosen code and description
' into the active parcel. As the user types, List1 is rebuilt with the entries that contain the
' typed text. One match is filled in directly, several are shown as a list, and picking from the
' list copies the entry back. Confirming parses the leading number, updates the active argument's
' empty and inserted flags, marks the session modified and unsaved, runs a macro to show the
' parcel, then closes the form.
Option Strict Off
Option Explicit On
Friend Class frmZ1_Opere_Gara
	Inherits System.Windows.Forms.Form
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		List1.Visible = False
		sessione_modificata = True
		sessione_autosalvata = False
	End Sub
	
	''' <summary>
	''' Arrow, Shift and End keys only hide the suggestions, Back and Delete clear the whole text,
	''' and any other key rebuilds the suggestion list.
	''' </summary>
	Private Sub Combo1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo1.KeyUp
		Dim i As Integer
		
		Select Case eventArgs.KeyCode
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.ShiftKey, System.Windows.Forms.Keys.End
				List1.Visible = False
			Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Delete
				Combo1.Text = ""
				
			Case Else
				List1.Items.Clear()
				' The loop starts at index 1, so the first combo item is never suggested.
				For i = 1 To Combo1.Items.Count - 1
					' Case-insensitive substring test: typed "ab" matches "012 Abc".
					If InStr(LCase(Combo1.Items.Item(i).ToString), LCase(Combo1.Text)) > 0 Then
						List1.Items.Add((Combo1.Items.Item(i).ToString))
					End If
				Next i
				Select Case List1.Items.Count
					Case 0
						List1.Visible = False
					' A single match is written in and selected, so the next keystroke replaces
					' it.
					Case 1
						Combo1.Text = CStr(List1.Items.Item(0))
						List1.Items.Clear()
						Combo1.SelectAll()
					Case Else
						List1.Visible = True
				End Select
		End Select
	End Sub
	
	Private Sub frmClasse_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		Select Case KeyAscii
			Case System.Windows.Forms.Keys.LineFeed, System.Windows.Forms.Keys.Return
				' Enter confirms through the Label3 path, which closes the form before this macro
				' runs.
				Label3_Click(Me, Nothing)
				Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
			Case Else
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
	End Sub
	
	Private Sub frmClasse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        carica_Z1_Opere_gara_in_combo(Combo1)
        If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale > 0 Then
        End If
	End Sub
	
	Private Sub frmClasse_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then 'se hanno premuto il tasto destro esce senza modificare nulla
            Me.Close()
		End If
	End Sub
	
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim indice As Integer
		Try
			' "012 Abc" gives 12. Empty, short or non-numeric text throws here and falls back to
			' -1.
			indice = CInt(Strings.Left(Combo1.Text, 3))
		Catch ex As System.Exception
			indice = -1
		End Try
		If indice <> -1 Then 'significa che l'utente ha selezionato una classe valida
			' The number is stored as trimmed text. Mid from position 5 skips the three-digit code
			' and the separator.
			Lavoro.parcelle(Lavoro.parcella_attiva).classe_gara = Trim(indice)
			Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = Mid(Combo1.Text, 5)
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
			' Inserted is set only when Auto_insert is on, otherwise it keeps its previous value.
			If Auto_insert Then Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
		Else
			Lavoro.parcelle(Lavoro.parcella_attiva).classe_gara = 0
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
		End If
		
		sessione_modificata = True
		sessione_autosalvata = False
		
		Esegui_macro(".mostra parcella attiva")
		Me.Close()
	End Sub
	
	Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
		Me.Close()
	End Sub
	
	
	''' <summary>
	''' Any selection change acts like a double-click, so a single click picks the entry.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		List1_DoubleClick(List1, New System.EventArgs())
	End Sub
	
	Private Sub List1_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
		List1.Visible = False
		' Setting the text can raise TextChanged, which shows the list again for non-empty text.
		Combo1.Text = List1.Text
		List1.Items.Clear()
		Combo1.SelectAll()
	End Sub

    ''' <summary>
    ''' The list is shown whenever the text is non-empty, even when it holds no items.
    ''' </summary>
    Private Sub Combo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.TextChanged
        If Combo1.Text = "" Then
            List1.Visible = False
        Else
            List1.Visible = True
        End If
    End Sub
End Class
