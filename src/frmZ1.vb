' Edits the class (Classe_giudiziale) of the active parcella in Lavoro through a combo box filled
' by Carica_Z1_in_combo, with a suggestion list (List1) that narrows the entries as the user
' types. Label3_Click is the single commit path, reached by clicking Label3 or by pressing Enter.
' It reads the class number from the first three characters of the combo text and stores the
' matching G_min/G_max pair, the description and the selected index. It then flags the active
' argomento, marks the session modified and runs a display macro. Escape, right-click and Label4
' close the form without committing.
Option Strict Off
Option Explicit On
Friend Class frmZ1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Choosing an entry directly makes the typed-filter suggestions irrelevant, so the list is
    ''' hidden. The session is flagged as changed but not yet autosaved, even though nothing is
    ''' stored until Label3_Click.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        List1.Visible = False
        sessione_modificata = True
        sessione_autosalvata = False
    End Sub

    ''' <summary>
    ''' Rebuilds the suggestion list after each key that is not a navigation or delete key, matching
    ''' the combo text case-insensitively anywhere inside each entry.
    ''' </summary>
    Private Sub Combo1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo1.KeyUp

        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.ShiftKey, System.Windows.Forms.Keys.End, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Down
                List1.Visible = False

            ' Back and Delete wipe the whole text rather than one character, so filtering restarts
            ' from an empty box.
            Case System.Windows.Forms.Keys.Back, System.Windows.Forms.Keys.Delete
                Combo1.Text = ""

            Case Else
                Dim x As Integer

                List1.Items.Clear()

                ' The scan starts at index 1, so the entry at index 0 is never offered as a
                ' suggestion.
                For x = 1 To Combo1.Items.Count - 1
                    ' An empty combo text matches every entry, because InStr of an empty search
                    ' string returns 1.
                    If InStr(LCase(Combo1.Items(x).ToString), LCase(Combo1.Text)) > 0 Then
                        List1.Items.Add(Combo1.Items(x).ToString)
                    End If
                Next x

                ' With exactly one match the text is completed at once and fully selected, so the
                ' next keystroke replaces it. With several matches the user picks from List1. With
                ' none, the list is hidden.
                Select Case List1.Items.Count
                    Case 0
                        List1.Visible = False
                    Case 1
                        Combo1.Text = List1.Items(0)
                        List1.Items.Clear()
                        Combo1.SelectAll()
                    Case Else
                        List1.Visible = True
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Enter first commits the choice through Label3_Click, which also closes the form. Only then
    ''' does it run the insert macro for the active argomento, with the argomento name wrapped in
    ''' double quotes.
    ''' </summary>
    Private Sub frmClasse_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        Select Case KeyAscii
            ' KeyAscii is compared with Keys values numerically: LineFeed is 10 and Return is 13,
            ' matching Ctrl+Enter and Enter as characters.
            Case System.Windows.Forms.Keys.LineFeed, System.Windows.Forms.Keys.Return
                Label3_Click(Me, Nothing)
                Esegui_macro("inserisci argomento """ & Lavoro.argomento_attivo & """ ")

            Case System.Windows.Forms.Keys.Escape
                Me.Close()

        End Select

        ' The character is written back unchanged, so the key is never suppressed.
        eventArgs.KeyChar = Chr(KeyAscii)

    End Sub

    ''' <summary>
    ''' Restores an earlier choice only when a class is already stored. This relies on
    ''' Indice_descrizione_classe_categoria still being a valid index into the list that
    ''' Carica_Z1_in_combo has just loaded.
    ''' </summary>
    Private Sub frmClasse_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' ********
        '  CARICA
        ' ********

        Carica_Z1_in_combo(Combo1)

        If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale > 0 Then
            Combo1.SelectedIndex = Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria
        End If

    End Sub

    ''' <summary>
    ''' A right-click on the form itself closes it without committing anything.
    ''' </summary>
    Private Sub frmClasse_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        If eventArgs.Button = System.Windows.Forms.MouseButtons.Right Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Each combo entry is expected to start with the class number right-aligned in three
    ''' characters. For example, "  7 text" gives the key "  7", which sets class 7 with G_min 1 and
    ''' G_max 1.3. Any other prefix, including an unpadded "7 t", falls into Case Else.
    ''' </summary>
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click

        Select Case Microsoft.VisualBasic.Left(Combo1.Text, 3)
            ' An empty text is an explicit way to remove the class: it sets 0 without showing a
            ' message.
            Case ""
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 0
            Case "  1"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1

            Case "  2"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 2
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3
            Case "  3"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 3
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case "  4"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 4
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case "  5"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 5
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case "  6"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 6
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case "  7"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case "  8"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1.3
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.6

            Case "  9"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1

            Case " 10"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 10
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.2

            Case " 11"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 11
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1.2
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 12"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 12
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.1

            Case " 13"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 13
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1.1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 14"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 14
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.6
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.8

            Case " 15"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 15
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.2

            Case " 16"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 16
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.6
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.9

            Case " 17"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 17
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.1

            Case " 18"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 18
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.4
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.5

            Case " 19"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 19
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.5
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.7

            Case " 20"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 20
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.9

            Case " 21"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 21
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1

            Case " 22"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 22
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.4
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.6

            Case " 23"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 23
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.6
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.8

            Case " 24"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 24
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.1

            Case " 25"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 25
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 0.9

            Case " 26"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 26
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 1.1
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 27"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 27
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.2

            Case " 28"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 28
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.1

            Case " 29"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 29
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 30"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 30
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 31"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 31
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.2

            Case " 32"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 32
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.9
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.3

            Case " 33"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 33
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.2

            Case " 34"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 34
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.7
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.6

            Case " 35"
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 35
                Lavoro.parcelle(Lavoro.parcella_attiva).G_min = 0.8
                Lavoro.parcelle(Lavoro.parcella_attiva).G_max = 1.5

            ' Unrecognised text is reported in the shared frmMsg dialog and then cleared. Class 0
            ' makes the check below mark the argomento empty. G_min and G_max keep whatever values
            ' they had before.
            Case Else
                frmMsg.Label1.Text = "Classe non riconosciuta."
                frmMsg.ShowDialog()
                Combo1.Text = ""
                Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale = 0

        End Select

        ' The range 1 to 35 matches exactly the classes handled above. Any value outside it, which
        ' here means 0, takes the Else branch.
        If Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale > 0 And Lavoro.parcelle(Lavoro.parcella_attiva).Classe_giudiziale <= 35 Then
            ' Mid from position 5 skips the three-character number and one separator character.
            ' For example, "  7 text" stores "text".
            Lavoro.parcelle(Lavoro.parcella_attiva).Descrizione_classe_categoria = Mid(Combo1.Text, 5)
            ' The stored index is what Load later uses to reselect this entry, so it must stay
            ' consistent with the order of the list filled by Carica_Z1_in_combo.
            Lavoro.parcelle(Lavoro.parcella_attiva).Indice_descrizione_classe_categoria = Combo1.SelectedIndex
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
            ' The argomento is marked as inserted only when Auto_insert is on. Otherwise inserito
            ' keeps its previous value.
            If Auto_insert Then Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
        Else
            ' With no valid class, the argomento is reset to empty and not inserted, so it no
            ' longer counts as filled.
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
        End If

        ' These flags are set on every path, including a cleared or rejected class, because the
        ' parcella data may have changed in each case.
        sessione_modificata = True
        sessione_autosalvata = False

        '   Inserisce solo questo dato in visualizza
        Esegui_macro(".mostra parcella attiva")

        ' Closing here also ends the Enter path in frmClasse_KeyPress before its macro call runs.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Closes without touching Lavoro, so any text typed into the combo is discarded.
    ''' </summary>
    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the chosen suggestion into the combo, then empties and hides the list. The selected
    ''' text is fully highlighted so typing replaces it.
    ''' </summary>
    Private Sub List1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
        List1.Visible = False
        Combo1.Text = List1.Text
        List1.Items.Clear()
        Combo1.SelectAll()
    End Sub

    ''' <summary>
    ''' A single click on a suggestion behaves the same as a double-click.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        List1_DoubleClick(List1, New System.EventArgs())
    End Sub
End Class
