''' <summary>
''' Dialog that lists one tender-service category as checkboxes in FlowLayoutPanel1. Each checkbox
''' Tag holds the service number j, which indexes both prestazioni_gara and Z2_gara. Services 106, 107
''' and 113 also get a label and a staff-count textbox (txt84, txt85, txt86).
''' </summary>
Public Class frmZ2_Prest_Gara

    Dim Box_attuale As Integer
    Dim Numero_box As Integer
    Dim y As Integer = 0
    ''' <summary>
    ''' Count of checked checkboxes, shared by ClickButton, CheckBox1_CheckedChanged and
    ''' Label6_Click. Each of them resets it to 0 and recounts the panel before using it, so a stale
    ''' value never carries over between them.
    ''' </summary>
    Dim n As Integer = 0


    ''' <summary>
    ''' Closes without writing anything back. Checkbox and staff-count edits live only in the
    ''' controls until Label3_Click or the Enter key copies them into the active parcella, so
    ''' closing here drops them.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Commits the dialog. One pass copies checkbox states into prestazioni_gara and normalises the
    ''' staff counts. A second pass counts checked boxes to set the argument's vuoto and inserito
    ''' flags. The display is then refreshed, the session is flagged as modified, and the dialog
    ''' closes. The Enter branch of frmZ2_Prest_Gara_KeyPress repeats these steps line for line, so
    ''' a change to one must be copied to the other.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

        Dim MyObject As System.Type
        Dim myctrl

        For Each myctrl In FlowLayoutPanel1.Controls
            MyObject = myctrl.GetType
            Select Case MyObject.Name
                Case Is = "CheckBox"
                    ' Tag holds the service number j set in Carica_prestazione_Gara, and Val turns
                    ' it back into an index. For example, the checkbox for service 26 writes
                    ' prestazioni_gara(26).
                    Lavoro.parcelle(Lavoro.parcella_attiva).prestazioni_gara(Val(myctrl.Tag)) = myctrl.Checked
                Case Is = "TextBox"
                    If myctrl.name = "txt84" Then
                        ' OrElse stops CInt from running on text that is not numeric. Empty,
                        ' non-numeric or zero text becomes "1": "abc" and "0" both become 1. "0.4"
                        ' also becomes 1, because CInt rounds it to 0. "2.6" passes the check and
                        ' is stored as 3, while a negative number such as "-3" is kept.
                        If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                            myctrl.text = "1"
                        End If
                        ' The value is written back to the textbox before it is stored, so the
                        ' control and num_addetti84 hold the same number.
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti84 = CInt(myctrl.text)
                    End If
                    If myctrl.name = "txt85" Then
                        If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                            myctrl.text = "1"
                        End If
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti85 = CInt(myctrl.text)
                    End If
                    If myctrl.name = "txt86" Then
                        If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                            myctrl.text = "1"
                        End If
                        Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti86 = CInt(myctrl.text)
                    End If
            End Select
        Next
        ' The count runs after the write-back pass, so it reflects the checkboxes as they are at
        ' commit time.
        Dim Somma As Integer = 0
        For Each myctrl In FlowLayoutPanel1.Controls
            MyObject = myctrl.GetType
            If MyObject.Name = "CheckBox" Then
                If myctrl.checked Then
                    Somma = Somma + 1
                End If
            End If
        Next
        ' One or more checked services marks the argument as not empty. It is marked inserted only
        ' when Auto_insert is on; otherwise inserito keeps its previous value. With no checked
        ' services, both flags are cleared.
        If Somma > 0 Then
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
            If Auto_insert = True Then
                Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
            End If
        Else
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
            Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
        End If
        ' The refresh macros run after every field has been updated, so the views they redraw show
        ' the new selection.
        Esegui_macro(".mostra parcella attiva")
        Esegui_macro(".mostra lista")
        sessione_modificata = True
        sessione_autosalvata = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes without saving, like Label4. Enter runs the same commit as Label3_Click.
    ''' </summary>
    Private Sub frmZ2_Prest_Gara_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            ' Chr(Keys.Escape) is character 27 and Chr(Keys.Enter) is character 13, the carriage
            ' return that KeyPress reports for the Enter key.
            Case Is = Chr(Keys.Escape)
                Me.Close()
            Case Is = Chr(Keys.Enter)
                Dim MyObject As System.Type
                Dim myctrl
                For Each myctrl In FlowLayoutPanel1.Controls
                    MyObject = myctrl.GetType
                    Select Case MyObject.Name
                        Case Is = "CheckBox"
                            Lavoro.parcelle(Lavoro.parcella_attiva).prestazioni_gara((Val(myctrl.Tag))) = myctrl.Checked
                        Case Is = "TextBox"
                            If myctrl.name = "txt84" Then
                                If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                                    myctrl.text = "1"
                                End If
                                Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti84 = CInt(myctrl.text)
                            End If
                            If myctrl.name = "txt85" Then
                                If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                                    myctrl.text = "1"
                                End If
                                Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti85 = CInt(myctrl.text)
                            End If
                            If myctrl.name = "txt86" Then
                                If Not IsNumeric(myctrl.text) OrElse CInt(myctrl.text) = 0 Then
                                    myctrl.text = "1"
                                End If
                                Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti86 = CInt(myctrl.text)
                            End If
                    End Select
                Next
                Dim Somma As Integer = 0
                For Each myctrl In FlowLayoutPanel1.Controls
                    MyObject = myctrl.GetType
                    If MyObject.Name = "CheckBox" Then
                        If myctrl.checked Then
                            Somma = Somma + 1
                        End If
                    End If
                Next
                If Somma > 0 Then
                    Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = False
                    If Auto_insert = True Then
                        Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = True
                    End If
                Else
                    Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).vuoto = True
                    Lavoro.parcelle(Lavoro.parcella_attiva).argomenti(Lavoro.argomento_attivo).inserito = False
                End If
                Esegui_macro(".mostra parcella attiva")
                Esegui_macro(".mostra lista")
                sessione_modificata = True
                sessione_autosalvata = False
                Me.Close()

        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the panel for categoria_gara_selezionata. Each category maps to one contiguous
    ''' block of service numbers, and each number in the block goes to Carica_prestazione_Gara.
    ''' Afterwards the already-checked boxes are counted to set up the "show only selected" filter
    ''' (CheckBox1) and the select-all label.
    ''' </summary>
    Private Sub frmZ2_Prest_Gara_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts with the filter off, so every service loaded below is visible.
        CheckBox1.Checked = False
        FlowLayoutPanel1.Controls.Clear()

        ' num_prestazioni_visibili is not declared in this class. Without this reset, the count
        ' from an earlier opening would be added to the new one.
        num_prestazioni_visibili = 0

        ' A category value matching none of the cases loads nothing. The panel stays empty, the
        ' count below is 0, CheckBox1 is hidden and Label6 offers "tutte le 0 prestazioni".
        Select Case categoria_gara_selezionata

            Case Is = "GAR_PREST01"
                Label2.Text = "PIANIFICAZIONE E PROGRAMMAZIONE"
                For Box_attuale As Integer = 1 To 15
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST02"
                Label2.Text = "STUDI DI FATTIBILITA'"
                For Box_attuale As Integer = 16 To 18
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST03"
                Label2.Text = "STIME E VALUTAZIONI"
                For Box_attuale As Integer = 19 To 21
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST04"
                Label2.Text = "RILIEVI, STUDI E ANALISI'"
                For Box_attuale As Integer = 22 To 24
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST05"
                Label2.Text = "PIANI ECONOMICI"
                For Box_attuale As Integer = 25 To 25
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST06"
                Label2.Text = "PROGETTAZIONE PRELIMINARE"
                For Box_attuale As Integer = 26 To 54
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST07"
                Label2.Text = "PROGETTAZIONE DEFINITIVA"
                For Box_attuale As Integer = 55 To 90
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST08"
                Label2.Text = "PROGETTAZIONE ESECUTIVA"
                For Box_attuale As Integer = 91 To 101
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST09"
                Label2.Text = "ESECUZIONE DEI LAVORI"
                ' This is the only block that contains 106, 107 and 113, so the staff-count label
                ' and textbox pairs appear only in this category.
                For Box_attuale As Integer = 102 To 122
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST10"
                Label2.Text = "VERIFICHE E COLLAUDI"
                For Box_attuale As Integer = 123 To 127
                    Carica_prestazione_Gara(Box_attuale)
                Next
            Case Is = "GAR_PREST11"
                Label2.Text = "MONITORAGGI"
                For Box_attuale As Integer = 128 To 129
                    Carica_prestazione_Gara(Box_attuale)
                Next
        End Select


        ' Counts the checkboxes loaded as checked from prestazioni_gara. The count drives
        ' CheckBox1's wording and visibility, in the same way as ClickButton and Label6_Click.
        Dim MyObject As System.Type
        Dim myctrl
        Dim somma As Integer = 0

        For Each myctrl In FlowLayoutPanel1.Controls
            MyObject = myctrl.GetType
            If MyObject.Name = "CheckBox" Then
                If myctrl.checked = True Then
                    somma = somma + 1
                End If
            End If
        Next
        ' One selected service gets the singular wording. Zero falls into Case Else, but CheckBox1
        ' is hidden just below in that case.
        Select Case somma

            Case Is = 1
                CheckBox1.Text = "Mostra solo la prestazione selezionata "

            Case Else
                CheckBox1.Text = "Mostra solo le " & somma & " prestazioni selezionate"
        End Select

        If somma > 0 Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If

        ' Controls.Count counts every panel control, including the label and textbox added for
        ' 106, 107 and 113, not only checkboxes.
        If somma = FlowLayoutPanel1.Controls.Count Then
            ' The filter would hide nothing here, so it is not offered. For GAR_PREST08, 11 of 11
            ' checked gives 11 = 11, and CheckBox1 is hidden. For GAR_PREST09, all 21 checked
            ' against 27 controls (21 checkboxes plus 3 labels and 3 textboxes) leaves it visible.
            CheckBox1.Visible = False
        End If

        ' num_prestazioni_visibili equals the number of checkboxes just loaded. For example,
        ' GAR_PREST06 loads 26 to 54, so the label reads "Seleziona tutte le 29 prestazioni".
        Label6.Text = "Seleziona tutte le " & num_prestazioni_visibili & " prestazioni"

    End Sub

    ''' <summary>
    ''' Adds one checkbox for service j to the panel, with its caption from Z2_gara(j) and its
    ''' initial state from prestazioni_gara(j). For 106, 107 and 113 it also adds a label and a
    ''' staff-count textbox after the checkbox. It then wires the checkbox's mouse handlers. j must
    ''' be a valid index in both arrays.
    ''' </summary>
    Sub Carica_prestazione_Gara(ByVal j As Integer)

        num_prestazioni_visibili = num_prestazioni_visibili + 1

        Dim btn As New CheckBox
        ' A label and textbox are built on every call, but they only reach the panel when the
        ' service has a staff count (a > 0).
        Dim txt1 As New TextBox
        Dim lbl As New Label

        txt1.BorderStyle = BorderStyle.FixedSingle
        lbl.AutoSize = True

        ' The staff counts num_addetti84, 85 and 86 go with the site office services 106, 107 and
        ' 113, whose shares the statement multiplies by them.
        Dim a As Integer = If(j = 106, 84, If(j = 107, 85, If(j = 113, 86, 0)))
        ' For any other service a stays 0, so the label keeps an empty text and is never added.
        If a = 84 Then lbl.Text = "Numero direttori operativi "
        If a = 85 Then lbl.Text = "Numero direttori operativi geologi "
        If a = 86 Then lbl.Text = "Numero ispettori di cantiere"

        ' Controls are named prefix plus Format(j, "00"), for example "btn26"; numbers from 100
        ' upward get three digits, for example "btn102". The label and textbox take the staff
        ' number instead ("lbl85", "txt85" for service 107): CheckBox1_CheckedChanged and the save
        ' code find them by these exact names.
        lbl.Name = "lbl" & Format(a, "00")


        ' The stored Integer is converted implicitly to text. Only the staff count that matches
        ' this service is loaded.
        If a = 84 Then txt1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti84
        If a = 85 Then txt1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti85
        If a = 86 Then txt1.Text = Lavoro.parcelle(Lavoro.parcella_attiva).num_addetti86
        ' A stored count of 0 is shown as 1, which is the same rule the commit code applies to
        ' zero input.
        If txt1.Text = "0" Then txt1.Text = "1"

        Dim Messaggio As New ToolTip

        btn.Location = New Point(200, y)
        y += 1
        ' At 590 px wide in a 622 px panel, each checkbox takes a row of its own, and the label
        ' and textbox for 106, 107 and 113 flow onto the row below. The FlowLayoutPanel places its children
        ' itself, so the Location above does not decide position.
        btn.Size = New Size(590, 45)
        btn.Font = New Font("Tahoma", 8)

        btn.Name = "btn" & Format(j, "00")

        ' The checkbox reflects the last committed selection, so reopening the dialog shows what
        ' was saved, not what was left unsaved.
        If Lavoro.parcelle(Lavoro.parcella_attiva).prestazioni_gara(j) Then
            btn.Checked = True
        Else
            btn.Checked = False
        End If

        btn.Text = Z2_gara(j).descrizione

        ' Even and odd service numbers alternate between two yellow shades, given as alpha, red,
        ' green, blue. For example, 26 gets (240, 240, 130) and 27 gets (240, 240, 180).
        If (j Mod 2 = 0) Then
            btn.BackColor = Color.FromArgb(255, 240, 240, 130)
        Else
            btn.BackColor = Color.FromArgb(255, 240, 240, 180)
        End If
        ' The commit code and MouseHoverButton both read this Tag back as the index into
        ' prestazioni_gara and Z2_gara.
        btn.Tag = j

        Numero_box = Numero_box + 1

        ' The checkbox is added first, so the label and textbox added next follow it directly in
        ' the flow.
        FlowLayoutPanel1.Controls.Add(btn)
        If a > 0 Then
            FlowLayoutPanel1.Controls.Add(lbl)
            ' The textbox is named only when it is added. CheckBox1_CheckedChanged and the commit
            ' code find it by this name.
            txt1.Name = "txt" & Format(a, "00")
            FlowLayoutPanel1.Controls.Add(txt1)
        End If

        ' ClickButton also handles clicks on the form itself through Handles MyBase.Click, so a
        ' click on the form background runs the same recount.
        AddHandler btn.Click, AddressOf ClickButton
        AddHandler btn.MouseDown, AddressOf Mouse
        AddHandler btn.MouseHover, AddressOf MouseHoverButton
        AddHandler btn.MouseLeave, AddressOf MouseLeaveButton
    End Sub
    ''' <summary>
    ''' Recounts the checked boxes into n and updates CheckBox1's wording and visibility to match.
    ''' It marks the session as modified, although prestazioni_gara changes only on commit.
    ''' </summary>
    Private Sub ClickButton(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        sessione_modificata = True
        sessione_autosalvata = False

        n = 0

        Dim MyObject As System.Type
        Dim myctrl

        For Each myctrl In FlowLayoutPanel1.Controls
            MyObject = myctrl.GetType
            If MyObject.Name = "CheckBox" Then
                If myctrl.checked Then
                    n = n + 1
                End If
            End If
        Next
        Select Case n
            Case Is = 1
                CheckBox1.Text = "Mostra solo la prestazione selezionata "
            Case Else
                CheckBox1.Text = "Mostra solo le " & n & " prestazioni selezionate"
        End Select
        If n > 0 Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If

        If n = FlowLayoutPanel1.Controls.Count Then
            CheckBox1.Visible = False
        End If

        ' With the filter on, unchecked boxes are hidden. Once the last checked box is unchecked,
        ' the panel would look empty, so the filter is switched off and every control is made
        ' visible again.
        If CheckBox1.Checked = True And n = 0 Then
            CheckBox1.Checked = False
            For Each myctrl In FlowLayoutPanel1.Controls
                ' This loop shows every panel control, including all label and textbox pairs, not
                ' only the checkboxes.
                myctrl.visible = True
            Next
        End If

    End Sub
    ''' <summary>
    ''' Sets a tooltip on the hovered checkbox from Z2_gara(Tag). If the GAR_CATEGORIA argument is
    ''' not yet inserted, it shows the minimum and maximum across all ten percentage fields.
    ''' Otherwise it shows only the percentage for the parcella's Classe_gara.
    ''' </summary>
    Private Sub MouseHoverButton(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MouseHover

        ' The starting bounds sit outside the compared values, so the first field replaces both.
        ' For example, with field values between 1 and 5, the tooltip reads "da 1 a 5".
        Dim y_min As Double = 1000
        Dim y_max As Double = -1000
        Dim y_att As Double = 0
        Dim area As String
        area = sender.GetType.ToString
        ' MouseHover is also handled for the form itself. Comparing the sender's full type name
        ' with this form's type exits before the cast to CheckBox below.
        If area = "BELLANIX.frmZ2_Prest_Gara" Then
            Exit Sub
        End If

        Dim snd As CheckBox
        snd = sender

        Dim indice_attuale As Integer
        indice_attuale = Val(sender.tag)


        If Not Lavoro.parcelle(Lavoro.parcella_attiva).argomenti("GAR_CATEGORIA").inserito Then
            ' sender.tag and indice_attuale hold the same service number, so both expressions
            ' address the same Z2_gara element.
            If Z2_gara(sender.tag).perc_edilizia > y_max Then y_max = Z2_gara(indice_attuale).perc_edilizia
            If Z2_gara(indice_attuale).perc_edilizia < y_min Then y_min = Z2_gara(indice_attuale).perc_edilizia
            If Z2_gara(indice_attuale).perc_idraulica > y_max Then y_max = Z2_gara(indice_attuale).perc_idraulica
            If Z2_gara(indice_attuale).perc_idraulica < y_min Then y_min = Z2_gara(indice_attuale).perc_idraulica
            If Z2_gara(indice_attuale).perc_impianti_A > y_max Then y_max = Z2_gara(indice_attuale).perc_impianti_A
            If Z2_gara(indice_attuale).perc_impianti_A < y_min Then y_min = Z2_gara(indice_attuale).perc_impianti_A
            If Z2_gara(indice_attuale).perc_impianti_B > y_max Then y_max = Z2_gara(indice_attuale).perc_impianti_B
            If Z2_gara(indice_attuale).perc_impianti_B < y_min Then y_min = Z2_gara(indice_attuale).perc_impianti_B
            If Z2_gara(indice_attuale).perc_paesaggio > y_max Then y_max = Z2_gara(indice_attuale).perc_paesaggio
            If Z2_gara(indice_attuale).perc_paesaggio < y_min Then y_min = Z2_gara(indice_attuale).perc_paesaggio
            If Z2_gara(indice_attuale).perc_strutture > y_max Then y_max = Z2_gara(indice_attuale).perc_strutture
            If Z2_gara(indice_attuale).perc_strutture < y_min Then y_min = Z2_gara(indice_attuale).perc_strutture
            If Z2_gara(indice_attuale).perc_strutture_0103 > y_max Then y_max = Z2_gara(indice_attuale).perc_strutture_0103
            If Z2_gara(indice_attuale).perc_strutture_0103 < y_min Then y_min = Z2_gara(indice_attuale).perc_strutture_0103
            If Z2_gara(indice_attuale).perc_territorio > y_max Then y_max = Z2_gara(indice_attuale).perc_territorio
            If Z2_gara(indice_attuale).perc_territorio < y_min Then y_min = Z2_gara(indice_attuale).perc_territorio
            If Z2_gara(indice_attuale).perc_tlc > y_max Then y_max = Z2_gara(indice_attuale).perc_tlc
            If Z2_gara(indice_attuale).perc_tlc < y_min Then y_min = Z2_gara(indice_attuale).perc_tlc
            If Z2_gara(indice_attuale).perc_viabilità > y_max Then y_max = Z2_gara(indice_attuale).perc_viabilità
            If Z2_gara(indice_attuale).perc_viabilità < y_min Then y_min = Z2_gara(indice_attuale).perc_viabilità

            ToolTip1.SetToolTip(snd, "Prestazione n." & indice_attuale & ": da " & y_min & " a " & y_max)
        Else

            ' Classe_gara is read as an Object, so the range comparisons below are resolved at run
            ' time. Each class range selects one percentage field: for example, class 30 falls in
            ' 29 to 32 and reads perc_impianti_A.
            Dim classe_attuale As Object = Lavoro.parcelle(Lavoro.parcella_attiva).Classe_gara

            If (classe_attuale >= 1 And classe_attuale <= 22) Then
                y_att = Z2_gara(indice_attuale).perc_edilizia
            ElseIf (classe_attuale = 23 Or classe_attuale = 25) Then
                y_att = Z2_gara(indice_attuale).perc_strutture_0103
            ElseIf (classe_attuale = 24 Or classe_attuale = 26 Or classe_attuale = 27 Or classe_attuale = 28) Then
                y_att = Z2_gara(indice_attuale).perc_strutture
            ElseIf (classe_attuale >= 29 And classe_attuale <= 32) Then
                y_att = Z2_gara(indice_attuale).perc_impianti_A
            ElseIf (classe_attuale >= 33 And classe_attuale <= 41) Then
                y_att = Z2_gara(indice_attuale).perc_impianti_B
            ElseIf (classe_attuale >= 42 And classe_attuale <= 44) Then
                y_att = Z2_gara(indice_attuale).perc_viabilità
            ElseIf (classe_attuale >= 45 And classe_attuale <= 49) Then
                y_att = Z2_gara(indice_attuale).perc_idraulica
            ElseIf (classe_attuale >= 50 And classe_attuale <= 52) Then
                y_att = Z2_gara(indice_attuale).perc_tlc
            ElseIf (classe_attuale >= 53 And classe_attuale <= 58) Then
                y_att = Z2_gara(indice_attuale).perc_paesaggio
            ElseIf (classe_attuale >= 59 And classe_attuale <= 61) Then
                y_att = Z2_gara(indice_attuale).perc_territorio
            End If

            ' A class outside 1 to 61 leaves y_att at 0. That case, and a stored zero or negative
            ' percentage, show the "non applicabile" text.
            If y_att > 0 Then
                ToolTip1.SetToolTip(snd, "Prestazione n." & sender.tag & ": " & y_att)
            Else
                ToolTip1.SetToolTip(snd, "Prestazione n." & sender.tag & ": non applicabile per questa categoria di opere")
            End If

        End If
    End Sub

    Private Sub MouseLeaveButton(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.MouseLeave
    End Sub
    Sub Mouse(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown

    End Sub

    ''' <summary>
    ''' With the filter on, each checkbox is visible only if it is checked. The 85 and 86 labels and
    ''' textboxes copy the visibility of btn107 and btn113. The panel order puts each label and
    ''' textbox after its checkbox, so that checkbox's visibility is already set in this pass when
    ''' it is read. With the filter off, everything is shown again.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then

            Dim MyObject As System.Type
            Dim myctrl

            For Each myctrl In FlowLayoutPanel1.Controls
                MyObject = myctrl.GetType
                Select Case MyObject.Name
                    Case Is = "CheckBox"
                        myctrl.visible = myctrl.checked
                    Case Is = "Label"
                        If myctrl.name = "lbl85" Then
                            ' lbl85 and txt85 are added in the same call as btn107, so this lookup
                            ' by name always finds the checkbox.
                            If FlowLayoutPanel1.Controls("btn107").Visible = True Then
                                myctrl.visible = True
                            Else
                                myctrl.visible = False
                            End If
                        End If
                        If myctrl.name = "lbl86" Then
                            If FlowLayoutPanel1.Controls("btn113").Visible = True Then
                                myctrl.visible = True
                            Else
                                myctrl.visible = False
                            End If
                        End If
                    Case Is = "TextBox"
                        If myctrl.name = "txt85" Then
                            If FlowLayoutPanel1.Controls("btn107").Visible = True Then
                                myctrl.visible = True
                            Else
                                myctrl.visible = False
                            End If
                        End If
                        If myctrl.name = "txt86" Then
                            If FlowLayoutPanel1.Controls("btn113").Visible = True Then
                                myctrl.visible = True
                            Else
                                myctrl.visible = False
                            End If
                        End If
                End Select
            Next
            ' n is recounted so the shared count matches the checkboxes after filtering.
            n = 0
            Dim MyObject1 As System.Type
            Dim myctrl1

            For Each myctrl1 In FlowLayoutPanel1.Controls
                MyObject1 = myctrl1.GetType
                If MyObject1.Name = "CheckBox" Then
                    If myctrl1.checked Then
                        n = n + 1
                    End If
                End If
            Next

        Else

            ' Only the checkboxes and the 85 and 86 label and textbox pairs are set visible here.
            Dim MyObject As System.Type
            Dim myctrl

            For Each myctrl In FlowLayoutPanel1.Controls
                MyObject = myctrl.GetType
                Select Case MyObject.Name
                    Case Is = "CheckBox"
                        myctrl.visible = True
                    Case Is = "Label"
                        If myctrl.name = "lbl85" Then
                            myctrl.visible = True
                        End If
                        If myctrl.name = "lbl86" Then
                            myctrl.visible = True
                        End If
                    Case Is = "TextBox"
                        If myctrl.Name = "txt85" Then
                            myctrl.Visible = True
                        End If
                        If myctrl.Name = "txt86" Then
                            myctrl.Visible = True
                        End If
                End Select
            Next
        End If
    End Sub


    ''' <summary>
    ''' Checks every checkbox and updates CheckBox1 to match. Setting Checked from code raises no
    ''' Click event, so ClickButton does not run and the CheckBox1 updates are repeated here. Like
    ''' every other selection change, this reaches prestazioni_gara only on commit.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        n = 0
        Dim MyObject As System.Type
        Dim myctrl

        For Each myctrl In FlowLayoutPanel1.Controls
            MyObject = myctrl.GetType
            If MyObject.Name = "CheckBox" Then
                myctrl.checked = True
                n = n + 1
            End If
        Next
        Select Case n
            Case Is = 1
                CheckBox1.Text = "Mostra solo la prestazione selezionata "
            Case Else
                CheckBox1.Text = "Mostra solo le " & n & " prestazioni selezionate"
        End Select
        If n > 0 Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If

        ' For categories without staff counts, n equals the control count and CheckBox1 is hidden.
        ' For GAR_PREST09, 21 is less than 27, so it stays visible.
        If n = FlowLayoutPanel1.Controls.Count Then
            CheckBox1.Visible = False
        End If
        ' CheckBox1's Checked value does not change here, so its event would not fire. The handler
        ' is called directly so that boxes hidden by the filter are shown now that all of them are
        ' checked.
        If CheckBox1.Checked Then
            CheckBox1_CheckedChanged(CheckBox1, EventArgs.Empty)
        End If

    End Sub
End Class
