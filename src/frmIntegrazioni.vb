' Edits seventeen on/off Inte_ flags and the num_direttori_operativi count of the active parcella
' in Lavoro, using an array of tick boxes and a text box. Load copies the stored values into the
' controls. Label1 entries toggle or clear groups of boxes. Label3 writes every box and the count
' back, marks the active argomento as empty or filled, closes the form and runs the "mostra
' parcella attiva" macro. Label5, Escape and a right-click on the form close it without writing
' anything back. Key presses, Label1 clicks and box clicks set the shared sessione_modificata and
' clear sessione_autosalvata.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmIntegrazioni
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds sessione_modificata as it was at Load, so that Label5 can put the flag back after
    ''' edits made in this form.
    ''' </summary>
    Private modificata_iniziale As Boolean
    Private Sub frmIntegrazioni_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Any key, Escape included, marks the session modified. Escape therefore closes without
        ' writing back, and unlike Label5 it leaves sessione_modificata at True.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        sessione_modificata = True
        sessione_autosalvata = False
        If KeyAscii = 27 Then Me.Close()
        ' Code 10 is the line feed that Ctrl+Enter produces in KeyPress. Label3_Click writes the
        ' boxes back and closes the form first, so the vuoto test below sees the freshly computed
        ' state.
        If KeyAscii = 10 Then
            Label3_Click(Label3, New System.EventArgs())
            ' Ctrl+Enter also inserts the topic, unless no box is ticked.
            If Not Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto Then
                ' This marks the topic inserted whatever Auto_insert says, and runs the macro a
                ' second time after the run inside Label3_Click.
                Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
                Esegui_macro("mostra parcella attiva")
            End If
        End If
        ' KeyAscii is never changed above, so the character goes back unchanged and is only
        ' swallowed if it was already NUL.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub frmIntegrazioni_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        modificata_iniziale = sessione_modificata
        ' With Option Strict Off, each stored Inte_ value converts straight to a CheckState: 0 is
        ' Unchecked, 1 is Checked and 2 is Indeterminate. Label3_Click stores CheckState back, so
        ' the values make a round trip. The box order here must match the field order in
        ' Label3_Click.
        Check1(0).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_M
        Check1(1).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_N
        Check1(2).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O1
        Check1(3).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O2
        Check1(4).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O3
        Check1(5).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O4
        Check1(6).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_O5
        Check1(7).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_P
        Check1(8).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_Q
        Check1(9).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R1
        Check1(10).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R2
        Check1(11).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R3
        Check1(12).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_R4
        Check1(13).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_S
        Check1(14).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L2
        Check1(15).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L3
        Check1(16).CheckState = Lavoro.parcelle(Lavoro.parcella_attiva).Inte_L4
        ' A stored count of 0 is shown as "1". Confirming without editing therefore replaces the 0
        ' with whatever dd returns for "1".
        If Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi = 0 Then
            Text1.Text = "1"
        Else
            Text1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).num_direttori_operativi
        End If
    End Sub
    Private Sub frmIntegrazioni_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Closes without writing back, the same as Escape.
        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then Me.Close()
    End Sub
    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        ' The control-array index picks the group. Index 0 covers boxes 0–6, 1 covers 7–12, 2
        ' covers 13 and 3 covers 14–16, while 4 clears all seventeen. Any other index changes no
        ' box but still marks the session modified.
        Dim Index As Short = Label1.GetIndex(eventSender)
        sessione_modificata = True
        sessione_autosalvata = False
        Select Case Index
            Case 0
                ' Each box is inverted on its own: 0→1, 1→0, and Indeterminate 2→(3 Mod 2)=1,
                ' Checked. A mixed group stays mixed. For example, box 0 checked with box 1
                ' unchecked becomes box 0 unchecked with box 1 checked.
                Check1(0).CheckState = (Check1(0).CheckState + 1) Mod 2
                Check1(1).CheckState = (Check1(1).CheckState + 1) Mod 2
                Check1(2).CheckState = (Check1(2).CheckState + 1) Mod 2
                Check1(3).CheckState = (Check1(3).CheckState + 1) Mod 2
                Check1(4).CheckState = (Check1(4).CheckState + 1) Mod 2
                Check1(5).CheckState = (Check1(5).CheckState + 1) Mod 2
                Check1(6).CheckState = (Check1(6).CheckState + 1) Mod 2

            Case 1
                Check1(7).CheckState = (Check1(7).CheckState + 1) Mod 2
                Check1(8).CheckState = (Check1(8).CheckState + 1) Mod 2
                Check1(9).CheckState = (Check1(9).CheckState + 1) Mod 2
                Check1(10).CheckState = (Check1(10).CheckState + 1) Mod 2
                Check1(11).CheckState = (Check1(11).CheckState + 1) Mod 2
                Check1(12).CheckState = (Check1(12).CheckState + 1) Mod 2

            Case 2
                Check1(13).CheckState = (Check1(13).CheckState + 1) Mod 2

            Case 3
                Check1(14).CheckState = (Check1(14).CheckState + 1) Mod 2
                Check1(15).CheckState = (Check1(15).CheckState + 1) Mod 2
                Check1(16).CheckState = (Check1(16).CheckState + 1) Mod 2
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
                Check1(11).CheckState = System.Windows.Forms.CheckState.Unchecked
                Check1(12).CheckState = System.Windows.Forms.CheckState.Unchecked
                Check1(13).CheckState = System.Windows.Forms.CheckState.Unchecked
                Check1(14).CheckState = System.Windows.Forms.CheckState.Unchecked
                Check1(15).CheckState = System.Windows.Forms.CheckState.Unchecked
                Check1(16).CheckState = System.Windows.Forms.CheckState.Unchecked
        End Select
    End Sub
    Private Sub Label1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.DoubleClick
        Dim Index As Short = Label1.GetIndex(eventSender)
        ' Re-raises Click with the same index, so a double-click runs the same group action.
        Label1_Click(Label1.Item(Index), New System.EventArgs())
    End Sub
    Private Sub label2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
    End Sub
    Private Sub Label2_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
    End Sub
    ''' <summary>
    ''' Confirms the dialog. It copies all seventeen boxes into the parcella, sums them to decide
    ''' whether the active argomento holds data, stores the count, then closes and refreshes through
    ''' the macro.
    ''' </summary>
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        With Lavoro.parcelle(Lavoro.parcella_attiva)
            .Inte_M = Check1(0).CheckState
            .Inte_N = Check1(1).CheckState
            .Inte_O1 = Check1(2).CheckState
            .Inte_O2 = Check1(3).CheckState
            .Inte_O3 = Check1(4).CheckState
            .Inte_O4 = Check1(5).CheckState
            .Inte_O5 = Check1(6).CheckState
            .Inte_P = Check1(7).CheckState
            .Inte_Q = Check1(8).CheckState
            .Inte_R1 = Check1(9).CheckState
            .Inte_R2 = Check1(10).CheckState
            .Inte_R3 = Check1(11).CheckState
            .Inte_R4 = Check1(12).CheckState
            .Inte_S = Check1(13).CheckState
            .Inte_L2 = Check1(14).CheckState
            .Inte_L3 = Check1(15).CheckState
            .Inte_L4 = Check1(16).CheckState
            ' temp is not declared here. It is the plain sum of the just-stored values, so an
            ' Indeterminate box adds 2. For example, only box 13 checked gives temp = 1, which
            ' counts as filled.
            temp = (.Inte_M + .Inte_N + .Inte_O1 + .Inte_O2 + .Inte_O3 + .Inte_O4 + .Inte_O5 + .Inte_P + .Inte_Q + .Inte_R1 + .Inte_R2 + .Inte_R3 + .Inte_R4 + .Inte_S + .Inte_L2 + .Inte_L3 + .Inte_L4)
            ' The count is stored even when no box is ticked.
            .num_direttori_operativi = dd(Text1.Text)
        End With

        If temp > 0 Then
            dati_inseriti = True
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
            ' When temp is above zero, the argomento counts as filled but is only marked inserted
            ' when Auto_insert is on.
            If Auto_insert = True Then Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
        Else
            dati_inseriti = False
            ' When temp is zero, the argomento is marked both not inserted and empty, and
            ' dati_inseriti is cleared.
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
        End If
        Me.Close()
        Esegui_macro("mostra parcella attiva")
    End Sub
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click
        Me.Close()
        ' Cancel writes nothing back and restores the modified flag to its value when the form opened.
        sessione_modificata = modificata_iniziale
    End Sub
    Private Sub Check1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check1.Click
        ' A click only marks the session. The Inte_ fields change only when Label3_Click copies
        ' the boxes back.
        sessione_modificata = True
        sessione_autosalvata = False
    End Sub
End Class
