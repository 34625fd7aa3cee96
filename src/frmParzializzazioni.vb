' Edits eleven stored values, Parz_A through Parz_L1, of the active parcella through the Check1
' checkbox array, where each box index maps to one field in a fixed order. Load copies the stored
' values into the boxes and snapshots the session's modified flag. The Label1 labels toggle, clear
' or set groups of boxes. Label3 writes the boxes back, marks the active topic as filled or empty
' from their sum, closes the form and runs the "mostra parcella attiva" macro. Label6 closes
' without saving and puts the modified flag back to its snapshot.
Option Strict Off
Option Explicit On
Friend Class frmParzializzazioni
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Value of sessione_modificata when the form loaded, so that cancelling through Label6 can
	''' undo the dirty mark that keys, clicks and box changes set in the meantime.
	''' </summary>
	Private modificata_iniziale As Boolean
	
	
	Private Sub frmParzializzazioni_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim i As Integer
		' For a "VARIANTI" parcella only boxes 7 and 8 stay enabled. Otherwise all eleven are
		' enabled. This runs on every activation, so the rule is applied again whenever the form
		' regains focus.
		If Lavoro.parcelle(Lavoro.parcella_attiva).tipo = "VARIANTI" Then
			For i = 0 To 6
				Check1(i).Enabled = False
			Next i
			Check1(9).Enabled = False
			Check1(10).Enabled = False
		Else
			For i = 0 To 10
				Check1(i).Enabled = True
			Next i
		End If
	End Sub
	
	
	Private Sub frmParzializzazioni_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        
        ' Any key marks the session dirty, Escape included. Escape then closes the form without
        ' restoring modificata_iniziale.
        sessione_modificata = True
        sessione_autosalvata = False
        
        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
        ' The character with code 10 confirms the form as Label3 does, which stores the values,
        ' closes the form and runs the macro. If that left the topic non-empty, the topic is then
        ' marked inserted whatever Auto_insert is, and the macro runs a second time.
        If KeyAscii = System.Windows.Forms.Keys.LineFeed Then
            Label3_Click(Label3, New System.EventArgs)
            ' It also inserts the topic, unless no box is ticked.
            If Not Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto Then
                Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
                Esegui_macro("mostra parcella attiva")
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	Private Sub frmParzializzazioni_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		
		' The snapshot is taken before any box is set, so it holds the flag exactly as it was on
		' opening.
		modificata_iniziale = sessione_modificata
		Check1(0).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_A
		Check1(1).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_B
		Check1(2).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_C
		Check1(3).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_D
		Check1(4).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E
		Check1(5).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_F
		Check1(6).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G
		Check1(7).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_H
		Check1(8).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I
		Check1(9).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L
		Check1(10).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L1
	End Sub
	
	
	Private Sub frmParzializzazioni_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' A right-click closes the form like cancel, but nothing is stored and the modified flag
        ' is not restored.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.Close()
        End If
    End Sub
	
	Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
		Dim Index As Short = Label1.GetIndex(eventSender)
		
		sessione_modificata = True
		sessione_autosalvata = False
		
		' Indexes 0 to 3 flip a group of boxes: 0 is boxes 0–1, 1 is boxes 2–4, 2 is boxes 5–8 and
		' 3 is boxes 9–10. 4 clears all boxes and 5 checks all. Each box flips on its own, so a
		' mixed group stays mixed with its states inverted.
		Select Case Index
			Case 0
				' (state + 1) Mod 2 maps Unchecked 0 to 1 and Checked 1 to 0. Indeterminate 2
				' gives 3 Mod 2 = 1, so it becomes Checked.
				Check1(0).CheckState = (Check1(0).CheckState + 1) Mod 2
				Check1(1).CheckState = (Check1(1).CheckState + 1) Mod 2
			Case 1
				Check1(2).CheckState = (Check1(2).CheckState + 1) Mod 2
				Check1(3).CheckState = (Check1(3).CheckState + 1) Mod 2
				Check1(4).CheckState = (Check1(4).CheckState + 1) Mod 2
			Case 2
				Check1(5).CheckState = (Check1(5).CheckState + 1) Mod 2
				Check1(6).CheckState = (Check1(6).CheckState + 1) Mod 2
				Check1(7).CheckState = (Check1(7).CheckState + 1) Mod 2
				Check1(8).CheckState = (Check1(8).CheckState + 1) Mod 2
			Case 3
				Check1(9).CheckState = (Check1(9).CheckState + 1) Mod 2
				Check1(10).CheckState = (Check1(10).CheckState + 1) Mod 2
			Case 4
				Check1(0).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(1).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(2).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(3).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(4).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(5).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(6).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(7).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(8).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(9).CheckState = System.Windows.Forms.CheckState.Unchecked
				Check1(10).CheckState = System.Windows.Forms.CheckState.Unchecked
			Case 5
				Check1(0).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(1).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(2).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(3).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(4).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(5).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(6).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(7).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(8).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(9).CheckState = System.Windows.Forms.CheckState.Checked
				Check1(10).CheckState = System.Windows.Forms.CheckState.Checked
		End Select
	End Sub
	
	Private Sub Label1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.DoubleClick
		Dim Index As Short = Label1.GetIndex(eventSender)
		' Runs the click handler once more for the same label, so each DoubleClick event applies
		' one extra toggle, clear or set.
		Label1_Click(Label1.Item(Index), New System.EventArgs())
	End Sub
	
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
		Dim i As Integer
		With Lavoro.parcelle(Lavoro.parcella_attiva)
			
			' Uses the same index-to-field mapping as Load, so reopening the form shows these
			' states again.
			.Parz_A = Check1(0).CheckState
			.Parz_B = Check1(1).CheckState
			.Parz_C = Check1(2).CheckState
			.Parz_D = Check1(3).CheckState
			.Parz_E = Check1(4).CheckState
			.Parz_F = Check1(5).CheckState
			.Parz_G = Check1(6).CheckState
			.Parz_H = Check1(7).CheckState
			.Parz_I = Check1(8).CheckState
			.Parz_L = Check1(9).CheckState
			.Parz_L1 = Check1(10).CheckState
			
			' Adds up the stored values. For example, with only A and D checked, 1 + 1 = 2 and the
			' topic counts as filled. With every box unchecked the sum is 0.
			i = .Parz_A + .Parz_B + .Parz_C + .Parz_D + .Parz_E + .Parz_F + .Parz_G + .Parz_H + .Parz_I + .Parz_L + .Parz_L1
		End With
		If i > 0 Then
			dati_inseriti = True
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
			' A filled topic is marked inserted only when Auto_insert is on. Otherwise its
			' inserito value is left as it was.
			If Auto_insert = True Then
				Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
			End If
		Else
			dati_inseriti = False
			
			' An empty topic is always taken out of the insertion, whatever Auto_insert is.
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
			Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
		End If
		
		' The values are already stored at this point, so the macro that redisplays the active
		' parcella runs after the form has closed.
		Me.Close()
		Esegui_macro("mostra parcella attiva")
		
	End Sub
	
	Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
		Me.Close()
		' Cancelling restores the change flag as it was when the dialog opened.
		sessione_modificata = modificata_iniziale
	End Sub
	
	Private Sub Check1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.Click
		' A box click only marks the session dirty. Its state reaches the parcella only when
		' Label3 stores it.
		sessione_modificata = True
		sessione_autosalvata = False
	End Sub
End Class
