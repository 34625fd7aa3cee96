' Dialog for entering the works amount of the active parcel as an arithmetic expression, evaluated
' with CompileExpression and EvalExpression. Pressing Enter saves the typed formula, replaces the
' text with the formatted result and remembers that text in ultimo_risultato. Label3 then stores
' the amount and updates the active argument's flags and the session flags before closing.
' Command1 restores the saved formula for editing. All state is shared through Lavoro, using
' parcella_attiva and argomento_attivo.
Option Strict Off
Option Explicit On

Public Class frmImpCTU
    Inherits System.Windows.Forms.Form

    ' Text shown after Enter replaced the expression with its formatted result, until the dialog
    ' closes.
    Private ultimo_risultato As String = Nothing

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Me.Close()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim a As Decimal
        Dim ris As Double
        ' This is checked before the text is altered, so confirming a result Enter already
        ' produced keeps the formula saved earlier rather than overwriting it with the number.
        Dim da_risultato As Boolean = String.Equals(Text1.Text, ultimo_risultato)

        Text1.Text = Substr(".", "", Text1.Text)
        ris = EvalExpression(CompileExpression(Text1.Text))
        ' Option Strict Off lets the Double convert implicitly to Decimal.
        a = ris
        If demo = True Then
            frmMsg.Label1.Text = "In modalità DEMO l'importo delle opere è stabilito casualmente dal programma"
            frmMsg.ShowDialog()
            a = Euro(2500000 * Rnd())
        End If

        ' A zero result falls back to Lavoro.eImporto_delle_opere, not to the parcel's own value.
        If a = 0 Then
            a = Lavoro.eImporto_delle_opere
        End If

        Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere = a
        If Not da_risultato Then
            Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = Text1.Text
        End If
        ' A positive amount marks the argument filled; zero or less marks it empty and not
        ' inserted.
        If Lavoro.parcelle(Lavoro.parcella_attiva).eImporto_delle_opere > 0 Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
        Else
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
        End If
        sessione_modificata = True
        sessione_autosalvata = False
        ' Forcing inserted here also triggers the refresh of the parcel view below.
        If Auto_insert Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
        End If
        If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
            Esegui_macro(".mostra parcella attiva")
        End If
        Esegui_macro(".mostra lista")
        Me.Close()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Text1.Text = CStr(Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere)
        Text1.SelectAll()
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' A typed dot becomes a comma, the decimal separator the result format uses.
        If CStr(eventArgs.KeyChar) = "." Then eventArgs.KeyChar = ","
    End Sub

    Private Sub frmImpCTU_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If e.KeyChar = Chr(13) Or e.KeyChar = Chr(10) Then
            Lavoro.parcelle(Lavoro.parcella_attiva).Formula_delle_opere = Text1.Text
            Text1.Text = Substr(".", "", Text1.Text)
            Text1.Text = CStr(EvalExpression(CompileExpression(Text1.Text)))
            ' A negative result is refused and the field is reset to "0,00", so only zero or
            ' positive amounts reach ultimo_risultato.
            If dd(Text1.Text) >= 0 Then
                Text1.Text = Format(dd(Text1.Text), "#,##0.00")
            Else
                frmMsg.Label1.Text = "Importo negativo non ammissibile"
                frmMsg.ShowDialog()
                Text1.Text = "0,00"
            End If
            ultimo_risultato = Text1.Text
            Text1.SelectAll()
        End If

        ' Code 10 is a line feed, such as Ctrl+Enter gives. It is handled after the evaluation
        ' above, then confirms the amount and runs the insert macro for the active argument; code
        ' 27 (Escape) closes without saving.
        Select Case KeyAscii
            Case 10
                Label3_Click(Me, Nothing)
                Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
            Case 27
                Close()
        End Select

        e.KeyChar = Chr(KeyAscii)
    End Sub

    ''' <summary>
    ''' Cleared so that text matching an old result on a later opening is not taken for a computed
    ''' result.
    ''' </summary>
    Private Sub frmImpCTU_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ultimo_risultato = Nothing
    End Sub
End Class
