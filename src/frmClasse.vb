' Lets the user pick a class and category for the active parcel from a combo box, with a popup
' list of matches while typing. Key releases in the combo filter its items into List1. One match
' fills the combo directly, several show the popup, and a pick there is copied back. Confirming,
' by Label3 or character code 10 (line feed), maps the first five characters of the combo text to
' a code from 1 to 26. It stores that code in the active parcel, flags the session as modified,
' runs display macros and closes. Loading preselects the saved entry when a code is already set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmClasse
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True once a class has been fixed from the combo or popup list, False while typed text is
	''' still being matched.
	''' </summary>
	Dim classe_scelta As Boolean
	
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		classe_scelta = True
		List1.Visible = False
		sessione_modificata = True
		sessione_autosalvata = False
	End Sub
	
	Private Sub Combo1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo1.KeyUp
		Dim i As Integer
		Select Case eventArgs.KeyCode
			' Navigation keys only hide the popup, so moving the caret never rebuilds the match
			' list.
			Case System.Windows.Forms.Keys.ShiftKey, System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down
				List1.Visible = False
			Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Delete
				' Backspace and Delete clear the whole text rather than one character, and do not
				' refilter.
				Combo1.Text = ""
			Case Else
				'************************************************************************
				'inserito per permettere la selezione dall'elenco a comparsa sotto combo1
				If classe_scelta Then classe_scelta = False
				'************************************************************************
				List1.Items.Clear()
				' Index 0 is skipped, so the first combo item is never offered. Matching is a
				' case-insensitive substring test, so typing "ii/" matches both "II/a" and "III/a"
				' entries. Empty text matches every item, because InStr returns 1 for an empty
				' search string.
				For i = 1 To Combo1.Items.Count - 1
					If InStr(LCase(Combo1.Items(i).ToString), LCase(Combo1.Text)) > 0 Then
						List1.Items.Add(Combo1.Items(i).ToString)
					End If
				Next 
				Select Case List1.Items.Count 
					Case 0
						classe_scelta = False
						List1.Visible = False
					' A single match completes the text and selects it all, so the next keystroke
					' replaces it instead of appending.
					Case 1
						Combo1.Text = CStr(List1.Items.Item(0))
						classe_scelta = True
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
			Case 10
				Label3_Click(Me, Nothing)
				
				' Runs after Label3_Click has stored the class, inserting the active argument by
				' its quoted name.
				Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
			Case 27 'esc
				Me.Close()
		End Select
		eventArgs.KeyChar = Chr(KeyAscii)
	End Sub
	
	Private Sub frmClasse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		classe_scelta = False
		Carica_classi_in_combo(Combo1)
		' Setting SelectedIndex raises Combo1_SelectedIndexChanged, so opening a parcel that
		' already has a class also flags the session as modified.
		If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria > 0 Then
			Combo1.SelectedIndex = Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria
		End If
	End Sub
	
	Private Sub frmClasse_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
			Me.Close()
		End If
	End Sub
	
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim classe As String
		
		' Item texts must start with an exact five-character prefix padded with spaces. For
		' example, "II/a xyz" gives "II/a ", which maps to code 8. Empty text gives 0 without a
		' message.
		classe = Microsoft.VisualBasic.Left(Combo1.Text, 5)
		Select Case classe
			Case ""
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 0
			Case "I/a  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 1
			Case "I/b  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 2
			Case "I/c  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 3
			Case "I/d  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 4
			Case "I/e  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 5
				
			Case "I/f  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 6
			Case "I/g  "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 7
			Case "II/a "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 8
			Case "II/b "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 9
			Case "II/c "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 10
			Case "III/a"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 11
			Case "III/b"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 12
			Case "III/c"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 13
			Case "IV/a "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 14
			Case "IV/b "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 15
			Case "IV/c "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 16
			Case "V    "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 17
			Case "VI/a "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 18
			Case "VI/b "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 19
			Case "VII/a"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 20
			Case "VII/b"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 21
			Case "VII/c"
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 22
			Case "VIII "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 23
			Case "IX/a "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 24
			Case "IX/b "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 25
			Case "IX/c "
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 26
			Case Else
				' An unknown prefix shows a message, clears the text and resets the code to 0.
				frmMsg.Label1.Text = "Classe non riconosciuta."
				frmMsg.ShowDialog()
				Combo1.Text = ""
				Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria = 0
		End Select
		' Description, index and the non-empty flag are updated only for codes 1 to 26. Code 0
		' keeps the previous description and index.
		If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria > 0 And Lavoro.parcelle(Lavoro.parcella_attiva).Classe_categoria <= 26 Then
			Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = Combo1.Text
			Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = Combo1.SelectedIndex
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
		End If
		sessione_modificata = True
		sessione_autosalvata = False
		' With Auto_insert on, the argument is marked inserted, which forces the parcel redisplay.
		' The list is refreshed in every case.
		If Auto_insert Then Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
		If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
			Esegui_macro(".mostra parcella attiva")
		End If
		Esegui_macro(".mostra lista")
		Me.Close()
	End Sub
	
	Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
		Me.Close()
	End Sub
	
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		' Any selection change in the popup is treated as a double-click, so a single click is
		' enough to choose.
		List1_DoubleClick(List1, New System.EventArgs())
	End Sub
	
	Private Sub List1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
		List1.Visible = False
		' The selected item's text is read before the items are cleared, because clearing would
		' empty List1.Text.
		Combo1.Text = List1.Text
		List1.Items.Clear()
		classe_scelta = True
		Combo1.SelectAll()
	End Sub
End Class
