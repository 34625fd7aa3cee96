' Removes from the active parcel's tender services any service whose percentage is zero for the
' category of its works class, then tells the user and runs a macro. Each of the 129 service
' indices is checked against the Z2_gara percentage column that matches the category Z1_gara gives
' for the parcel's classe_gara. If anything was removed, the indices are scanned in fixed groups.
' Each group with nothing left selected has its GAR_PREST argument marked as not inserted and
' empty. The ".mostra lista" macro runs at the end whether or not anything changed.
Option Strict Off
Option Explicit On

Imports System.Math
Imports Microsoft.Office.Interop

Partial Module modTExec

	Public Sub Verifica_parametri_gara()

		' Used only as a flag. It stays 0 when nothing is removed and becomes -1 as soon as any
		' service is deselected.
		Dim dblPercTot As Double
		Dim intIndice As Integer
		' Late-bound reference to the active parcel (Option Strict Off), so the property accesses
		' below are resolved at run time.
		Dim p As Object

		dblPercTot = 0

		p = Lavoro.parcelle(Lavoro.parcella_attiva)

		For intIndice = 1 To 129

			' The category is looked up again on every pass. A category not listed below leaves
			' every service untouched.
			Select Case Z1_gara(Lavoro.parcelle(Lavoro.parcella_attiva).classe_gara).categoria

				Case "EDILIZIA"

					' A selected service is dropped when its percentage for this category is zero.
					' For example, under "EDILIZIA" a selected index 30 with perc_edilizia 0 is
					' set to False and the flag is set.
					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_edilizia = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "STRUTTURE"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_strutture = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "IMPIANTI"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_impianti_A = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "INFRASTRUTTURE PER LA MOBILITA'"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_viabilità = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "IDRAULICA"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_idraulica = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_tlc = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_paesaggio = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

				Case "TERRITORIO E URBANISTICA"

					If p.prestazioni_gara(intIndice) And Z2_gara(intIndice).perc_territorio = 0 Then
						p.prestazioni_gara(intIndice) = False
						dblPercTot = -1
					End If

			End Select

		Next

		' The notice and the group checks run only when at least one service was removed.
		If dblPercTot <> 0 Then

			frmMsg.Label1.Text = "Alcune prestazioni indicate non sono compatibili con la classe delle opere, e verranno rimosse."
			frmMsg.ShowDialog()

			Dim bAssOK As Boolean

			bAssOK = False
			' Indices 1-15 form the group tied to GAR_PREST01. Each later block applies the same
			' test to its own range and argument key.
			For intIndice = 1 To 15
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			' With no service left selected in the group, the argument is marked as not inserted
			' and empty.
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST01").inserito = False
				p.ARGOMENTI("GAR_PREST01").vuoto = True
			End If

			bAssOK = False
			For intIndice = 16 To 18
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			' For example, if only index 17 was selected and it was removed above, indices 16-18
			' are all False and GAR_PREST02 is cleared.
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST02").inserito = False
				p.ARGOMENTI("GAR_PREST02").vuoto = True
			End If

			bAssOK = False
			For intIndice = 19 To 21
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST03").inserito = False
				p.ARGOMENTI("GAR_PREST03").vuoto = True
			End If

			bAssOK = False
			For intIndice = 22 To 24
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST04").inserito = False
				p.ARGOMENTI("GAR_PREST04").vuoto = True
			End If

			bAssOK = False
			' This group holds a single index, 25.
			For intIndice = 25 To 25
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST05").inserito = False
				p.ARGOMENTI("GAR_PREST05").vuoto = True
			End If

			bAssOK = False
			For intIndice = 26 To 54
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST06").inserito = False
				p.ARGOMENTI("GAR_PREST06").vuoto = True
			End If

			bAssOK = False
			For intIndice = 55 To 90
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST07").inserito = False
				p.ARGOMENTI("GAR_PREST07").vuoto = True
			End If

			bAssOK = False
			For intIndice = 91 To 101
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST08").inserito = False
				p.ARGOMENTI("GAR_PREST08").vuoto = True
			End If

			bAssOK = False
			For intIndice = 102 To 122
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST09").inserito = False
				p.ARGOMENTI("GAR_PREST09").vuoto = True
			End If

			bAssOK = False
			For intIndice = 123 To 127
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST10").inserito = False
				p.ARGOMENTI("GAR_PREST10").vuoto = True
			End If

			bAssOK = False
			For intIndice = 128 To 129
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next
			If bAssOK = False Then
				p.ARGOMENTI("GAR_PREST11").inserito = False
				p.ARGOMENTI("GAR_PREST11").vuoto = True
			End If

			bAssOK = False
			For intIndice = 97 To 102
				If p.prestazioni_gara(intIndice) Then
					bAssOK = True
				End If
			Next

		End If

		' Called on every path, after any removals and argument updates above.
		Call Esegui_macro(".mostra lista")

		' Releases the late-bound parcel reference.
		p = Nothing

	End Sub

End Module
