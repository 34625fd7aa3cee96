' Lets the user pick which partial services (the Parz_ flags) apply to the active parcella's
' active entry. On load, the stored flags fill the checkboxes. Clicks on the Label1 labels check,
' clear or invert groups of boxes, and Check1 events keep a few boxes from being checked together.
' Label3, or a line-feed key press, copies the boxes back through Parziali and marks the entry
' empty or filled. It then flags the session as changed, runs the display macros and closes.
' Option Strict Off lets Parziali, declared Object, have its Parz_ members set late bound.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmParziali143
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each rule runs one way only: checking box 2 clears CE (box 11) and checking box 7 clears box
    ''' 6, but checking 11 or 6 clears nothing.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged

		If _Check1_2.Checked Then _Check1_11.Checked = False
		If _Check1_7.Checked Then _Check1_6.Checked = False
		
    End Sub

    Private Sub frmParziali143_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            ' Character 10 is a line feed. Label3_Click saves and closes the form before the
            ' insert macro below runs.
            Case 10
                Call Label3_Click(Me, Nothing)
                Call Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")
            Case 27 'Chiusura del from se l'utente preme ESC
                Me.Close()
        End Select
        eventArgs.KeyChar = Chr(KeyAscii)

    End Sub

    Private Sub frmParziali143_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		With Me
			
			Check1(0).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_A
			Check1(1).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_B
			Check1(2).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_C
			Check1(3).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_D
			Check1(4).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_E
			Check1(5).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_F
			Check1(6).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G1
			Check1(7).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_G2
			Check1(8).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_H
			Check1(9).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_I
			Check1(10).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_L
			_Check1_11.CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Parz_CE
			
		End With
		
	End Sub
	
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click

        Dim Parziali As Object
        Dim n_parz_attive As Integer

        ' A CheckState of 1 means Checked. When G1 and G2 are both checked, box 6 (G1) is cleared
        ' before saving, so only G2 is kept.
        If Check1(6).CheckState = 1 And Check1(7).CheckState = 1 Then
            frmMsg.Label1.Text = "La Direzione artistica non può essere accettata perchè già compresa nella Direzione lavori"
            frmMsg.ShowDialog()
            Check1(6).Checked = False
        End If

        Parziali = Lavoro.parcelle(Lavoro.parcella_attiva)
        Parziali.Parz_A = Check1(0).CheckState
        Parziali.Parz_B = Check1(1).CheckState
        Parziali.Parz_C = Check1(2).CheckState
        ' CE is stored as a plain 1 or 0 from Checked, while the other flags take the numeric
        ' CheckState.
        If _Check1_11.Checked Then
            Parziali.Parz_CE = 1
        Else
            Parziali.Parz_CE = 0
        End If
        Parziali.Parz_D = Check1(3).CheckState
        Parziali.Parz_E = Check1(4).CheckState
        Parziali.Parz_F = Check1(5).CheckState
        Parziali.Parz_G1 = Check1(6).CheckState
        Parziali.Parz_G2 = Check1(7).CheckState
        Parziali.Parz_H = Check1(8).CheckState
        Parziali.Parz_I = Check1(9).CheckState
        Parziali.Parz_L = Check1(10).CheckState

        ' The count is the sum of the 0/1 flags; for example, A, B and CE checked give 3.
        n_parz_attive = Parziali.Parz_A + Parziali.Parz_B + Parziali.Parz_C + Parziali.Parz_CE + Parziali.Parz_D + Parziali.Parz_E + Parziali.Parz_F + Parziali.Parz_G1 + Parziali.Parz_G2 + Parziali.Parz_H + Parziali.Parz_I + Parziali.Parz_L

        Parziali = Nothing

        ' With at least one service the entry is marked not empty and inserito is left as it was;
        ' with none it is both emptied and un-inserted.
        If n_parz_attive > 0 Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
        Else
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
        End If

        ' Marks unsaved changes and makes the next autosave treat the session as not yet saved.
        sessione_modificata = True
        sessione_autosalvata = False

        ' This runs after the empty branch, so Auto_insert sets inserito only on an entry with
        ' services.
        If Auto_insert AndAlso n_parz_attive > 0 Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
        End If

        ' Only an inserted entry refreshes the active parcella view; the list is always refreshed.
        If Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito Then
            Esegui_macro(".mostra parcella attiva")
        End If
        Esegui_macro(".mostra lista")


        Me.Close()

	End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        Me.Close()
    End Sub

    Private Sub _Label1_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_5.Click
        ' Checks every service except G1 (6), H (8) and CE, which matches the G1/G2 rule in
        ' Label3_Click.
        Check1(0).Checked = True
        Check1(1).Checked = True
        Check1(2).Checked = True
        Check1(3).Checked = True
        Check1(4).Checked = True
        Check1(5).Checked = True
        Check1(7).Checked = True
        Check1(9).Checked = True
        Check1(10).Checked = True

    End Sub

    Private Sub _Label1_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_4.Click

        ' Clears every box, CE included, so a save right after this empties the entry.
        Check1(0).Checked = False
        Check1(1).Checked = False
        Check1(2).Checked = False
        Check1(3).Checked = False
        Check1(4).Checked = False
        Check1(5).Checked = False
        Check1(6).Checked = False
        Check1(7).Checked = False
        Check1(8).Checked = False
        Check1(9).Checked = False
        Check1(10).Checked = False
        _Check1_11.Checked = False

    End Sub

    Private Sub _Label1_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_0.Click
        ' Each box is inverted on its own, so a mixed group stays mixed; for example, 0 checked
        ' and 1 unchecked become 0 unchecked and 1 checked.
        Check1(0).Checked = Not Check1(0).Checked
        Check1(1).Checked = Not Check1(1).Checked
    End Sub


    Private Sub _Label1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_1.Click
        Check1(2).Checked = Not Check1(2).Checked
    End Sub

    Private Sub _Label1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_2.Click
        Check1(3).Checked = Not Check1(3).Checked
        Check1(4).Checked = Not Check1(4).Checked
        Check1(5).Checked = Not Check1(5).Checked
    End Sub

    Private Sub _Label1_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Label1_3.Click
        ' This group leaves out box 6 (G1), so inverting it can never check G1 and G2 together.
        Check1(7).Checked = Not Check1(7).Checked
        Check1(8).Checked = Not Check1(8).Checked
        Check1(9).Checked = Not Check1(9).Checked
        Check1(10).Checked = Not Check1(10).Checked
    End Sub

   
End Class
