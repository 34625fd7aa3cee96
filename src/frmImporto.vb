' Lets the user set the works amount of the active parcel in Lavoro in one of two ways: as an
' amount expression typed in Text1, or as a percentage of the overall works total typed in text2.
' The active mode is tracked in two places: back color (white for the active box, pale yellow for
' the other) and Percentuale_Importo_Linkato, which Text1_Enter zeroes and Text2_Enter fills.
' Enter, the labels and the shortcut buttons all lead into Label3_Click. It validates the entry,
' writes the amount back to the parcel, flags the topic and the session, refreshes views through
' Esegui_macro and closes the form.
#Region "Imports"
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.net.mail
Imports Word = Microsoft.Office.Interop.Word

#End Region

#Region "frmImporto"
Friend Class frmImporto
	Inherits System.Windows.Forms.Form

	Private c110 As Byte
	''' <summary>
	''' Holds the percentage text committed by Label3_Click, or is emptied when the amount was typed
	''' directly.
	''' </summary>
	Private txtPercentuale As String
    Private lblImportoPrincipale, lblImportoCalcolato As String

    ''' <summary>
    ''' ora2 takes Environment.TickCount when the form loads.
    ''' </summary>
    Private ora, ora2 As Long

    ''' <summary>
    ''' Puts the parcel's saved formula back into the amount box so it can be edited rather than
    ''' retyped.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Text1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere
        Text1.SelectAll()
    End Sub
    Private Sub frmImporto_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' A white amount field means amount mode, where the typed expression is the formula.
        Dim in_euro As Boolean = System.Drawing.ColorTranslator.ToOle(Text1.BackColor) = RGB(255, 255, 255)
        If in_euro Then
            ' In amount mode, the raw text is saved as the parcel's formula before it is replaced
            ' by its evaluated value, so Command1 can restore it later.
            If (eventArgs.KeyChar = Chr(Keys.Return)) Or (eventArgs.KeyChar = Chr(Keys.LineFeed)) Then
                Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = Text1.Text
                ' Typed dots become commas in Text1_KeyPress, so any dot here comes from the
                ' "#,##0.00" formatting and is stripped before evaluation.
                Text1.Text = Substr(".", "", Text1.Text)
                Text1.Text = EvalExpression(CompileExpression(Text1.Text))

                ' A negative result is refused and the field reset to zero; a valid one is
                ' reformatted with two decimals and thousands grouping.
                If dd(Text1.Text) >= 0.0 Then
                    Text1.Text = Format(dd(Text1.Text), "#,##0.00")
                Else
                    frmMsg.Label1.Text = "Importo negativo non ammissibile"
                    frmMsg.ShowDialog()
                    Text1.Text = "0,00"
                End If
                Text1.SelectAll()
            End If
        Else
            ' In percentage mode only the sign is checked here; the 100 cap is enforced below.
            If (eventArgs.KeyChar = Chr(Keys.Return)) Or (eventArgs.KeyChar = Chr(Keys.LineFeed)) Then
                If dd(text2.Text) < 0.0 Then
                    frmMsg.Label1.Text = "Importo negativo non ammissibile"
                    frmMsg.ShowDialog()
                    text2.Text = "0"
                End If
                text2.SelectAll()
            End If
        End If
        ' The mode-specific step above runs first, so by the commit below Text1 already holds an
        ' evaluated number.
        Select Case eventArgs.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
            ' Line feed and Return take the same path: cap the percentage at 100, refuse an amount
            ' above a positive overall total, then commit through Label3_Click, run the topic
            ' insertion macro and close.
            Case Chr(Keys.LineFeed)
                If dd(text2.Text) > 100 Then
                    frmMsg.Label1.Text = "La percentuale di queste opere non può superare il 100%."
                    frmMsg.ShowDialog()
                    text2.Text = "100"
                    Exit Sub
                End If
                ' With no positive overall total there is nothing to compare against, so any
                ' amount passes.
                If Lavoro.eImporto_delle_opere > 0 Then
                    If (dd(Text1.Text) > Lavoro.eImporto_delle_opere) Then
                        frmMsg.Label1.Text = "L'importo di queste opere non può superare il totale."
                        frmMsg.ShowDialog()
                        Exit Sub
                    End If
                End If

                    If Not in_euro Then Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = Text1.Text
                    ' Label3_Click re-checks the limits, stores the amount and also closes the
                    ' form; the macro and Close that follow run afterwards.
                    Label3_Click(Me, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
                    Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
                    Me.Close()
            Case Chr(Keys.Return)
                    If dd(text2.Text) > 100 Then
                        frmMsg.Label1.Text = "La percentuale di queste opere non può superare il 100%."
                        frmMsg.ShowDialog()
                        text2.Text = "100"
                        Exit Sub
                    End If
                If Lavoro.eImporto_delle_opere > 0 Then
                    If (dd(Text1.Text) > Lavoro.eImporto_delle_opere) Then
                        frmMsg.Label1.Text = "L'importo di queste opere non può superare il totale."
                        frmMsg.ShowDialog()
                        Exit Sub
                    End If
                End If
                    If Not in_euro Then Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = Text1.Text
                    Label3_Click(Me, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
                    Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
                    Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Restores whichever mode was last used and puts focus on the matching box before the user
    ''' types.
    ''' </summary>
    Private Sub frmImporto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ora2 = Environment.TickCount

        If Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 0 Then
            Text1.SelectAll()
        Else
            ' Setting text2 fires Text2_TextChanged, which may rewrite Text1; the next line then
            ' overwrites Text1 with the parcel's stored amount.
            text2.Text = Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato
        End If

        Text1.Text = Format(Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere, "#,##0.00")


        ' The label shows the overall total only when the first parcel's OPE_OGGETTO topic is
        ' inserted.
        If Lavoro.eImporto_delle_opere > 0 Then
            If Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
                Label8.Text = "di " & Format(Lavoro.eImporto_delle_opere, "#,##0.00") & " Euro"
            Else
                Label8.Text = "<importo totale opere non specificato>"
            End If
        End If

        ' A positive stored percentage means percentage mode, so focus goes to text2; otherwise it
        ' goes to the amount box.
        If dd(text2.Text) > 0 Then
            text2.Focus()
            text2.SelectAll()
        Else
            Text1.Focus()
            Text1.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Shortcut for the whole total: 100 percent and the full overall amount.
    ''' </summary>
    Private Sub label100_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label100.Click
        text2.Text = 100
        Text1.Text = Format(Lavoro.eImporto_delle_opere, "#,##0.00")
        text2.SelectAll()
        text2.Focus()
    End Sub
    Private Sub Label120_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label120.Click
        ' The simulated Return runs the normal commit path before the percentage is derived.
        frmImporto_KeyPress(Me, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)))
        If Lavoro.eImporto_delle_opere > 0 Then
            If dd(Text1.Text) > 0 Then
                ' The percentage is 100 divided by the ratio total/amount. For example, a total of
                ' 200000 and an amount of 50000 give 100 / 4 = 25, which is passed to Quattro.
                ' This runs only when both values are positive, so there is no division by zero.
                text2.Text = Quattro((100 / (Lavoro.eImporto_delle_opere / dd(Text1.Text))))
                If dd(text2.Text) > 0 Then
                    text2.Focus()
                Else
                    Text1.Focus()
                End If
            End If

        End If
    End Sub
	''' <summary>
	''' Commits the entry; the percentage and amount checks exit early with a message and leave the
	''' form open.
	''' </summary>
	Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click

        If Lavoro.parcelle(Lavoro.parcella_attiva).proint Then
            frmMsg.Label1.Text = "La prestazione è parte di una progettazione integrale e coordinata. Verificate la coerenza con gli importi delle altre prestazioni"
            frmMsg.ShowDialog()
        End If
        ' The percentage is kept only if text2 is the active white box; otherwise zero marks the
        ' amount as typed directly.
        If System.Drawing.ColorTranslator.ToOle(text2.BackColor) = RGB(255, 255, 255) Then
            Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = dd(text2.Text)
        Else
            Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 0
        End If

        If dd(text2.Text) > 100 Then
            frmMsg.Label1.Text = "La percentuale di queste opere non può superare il 100%."
            frmMsg.ShowDialog()
            text2.Text = "100"
            Exit Sub
        End If


		Dim importo As Decimal
		
			
        If Lavoro.eImporto_delle_opere > 0 Then
            If (dd(Text1.Text) > Lavoro.eImporto_delle_opere) Then
                frmMsg.Label1.Text = "L'importo di queste opere non può superare il totale."
                frmMsg.ShowDialog()
                Exit Sub
            End If
        End If
        ' Zero percentage means amount mode, and the text is evaluated as an expression. In demo
        ' mode the result is replaced by a random amount below 2500000, and a zero result falls
        ' back to the overall total.
        If Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 0 Then
            Text1.Text = Substr(".", "", Text1.Text)
            importo = EvalExpression(CompileExpression(Text1.Text))

            If demo Then
                frmMsg.Label1.Text = "In modalità DEMO l'importo delle opere è stabilito casualmente dal programma"
                frmMsg.ShowDialog()
                importo = Euro(2500000 * Rnd())
            End If
            If importo = 0 Then
                importo = Lavoro.eImporto_delle_opere

            End If
            Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = importo

            txtPercentuale = ""


        Else
            txtPercentuale = text2.Text
            ' Percentage mode derives the amount from the total, e.g. 800000 at 12.5 percent gives
            ' 100000, and writes it back into Text1.
            importo = Lavoro.eImporto_delle_opere * dd(txtPercentuale) / 100
            Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = importo
            Text1.Text = Euro(importo)
        End If

        ' A positive amount or linked percentage marks the topic as not empty, inserting it only
        ' when Auto_insert is set; otherwise the topic is emptied and withdrawn.
        If Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere > 0 _
        Or Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato > 0 Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False

            If Auto_insert = True Then

                Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True

            End If
        Else
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
        End If
        ' Flags unsaved changes and invalidates the last autosave.
        sessione_modificata = True
        sessione_autosalvata = False

        ' The active parcel view is refreshed only for an inserted topic; the list is refreshed
        ' every time.
        If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
            Esegui_macro(".mostra parcella attiva")

        End If

        Esegui_macro(".mostra lista")
        Me.Close()
	End Sub
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub
	''' <summary>
	''' Entering the amount box switches to amount mode: it turns white, text2 turns pale yellow,
	''' and the link percentage is cleared.
	''' </summary>
	Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
        text2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        Text1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = 0

		Text1.SelectAll()
	End Sub
	''' <summary>
	''' Turns a typed dot into a comma, so dots appear in this box only through the thousands
	''' formatting.
	''' </summary>
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		If eventArgs.KeyChar = "." Then
			eventArgs.KeyChar = ","c
		End If
	End Sub
    ''' <summary>
    ''' Entering text2 switches to percentage mode and stores its current value as the link
    ''' percentage straight away.
    ''' </summary>
    Private Sub Text2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles text2.Enter
        Text1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        text2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        Lavoro.parcelle(Lavoro.parcella_attiva).Percentuale_Importo_Linkato = dd(text2.Text)
        text2.SelectAll()
    End Sub

    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles text2.KeyPress
        If eventArgs.KeyChar = "." Then
            eventArgs.KeyChar = ","c
        End If
    End Sub

    ''' <summary>
    ''' Keeps Text1 in step with the percentage while typing, e.g. a total of 1000000 at 15 gives
    ''' 150000.00. The amount is blanked if the first parcel's OPE_OGGETTO topic is not inserted,
    ''' and nothing changes when the overall total is not positive.
    ''' </summary>
    Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text2.TextChanged


        If Lavoro.eImporto_delle_opere > 0 Then
            If Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
                Text1.Text = Format(Euro(Lavoro.eImporto_delle_opere * dd(text2.Text) / 100), "#,##0.00")
            Else
                Text1.Text = ""

            End If
        End If
    End Sub
End Class
#End Region
