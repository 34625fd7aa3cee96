''' <summary>
''' Shows the judicial services of one category as a list of check boxes, lets the user tick them,
''' and writes the ticks back into the active parcella of lavoro. Load reads
''' categoria_giudiziale_selezionata, picks a fixed index range and calls Carica_prestazione for
''' each index. Each call builds a CheckBox whose Tag holds the index and, for indices 85 and 86,
''' adds a Label and TextBox for a head count. ClickButton, Label6_Click and
''' CheckBox1_CheckedChanged keep the "show only selected" filter box in step with the number of
''' ticked rows, held in the field n. Confirming through Label3 or the Enter key copies every row
''' and the two counts into the parcella, marks the argomento as empty or filled, asks Esegui_macro
''' to refresh the views and closes; Escape and Label4 close without writing.
''' </summary>
Public Class frmPrestDorberel
    Dim Box_attuale As Integer
    Dim Numero_box As Integer
    ''' <summary>
    ''' Offset given to each new row's Location, raised by one per row and never reset between
    ''' loads.
    ''' </summary>
    Dim y As Integer = 0
    ''' <summary>
    ''' Number of ticked rows, recounted by ClickButton, Label6_Click and the filter handler, so the
    ''' last of them to run leaves the current count here.
    ''' </summary>
    Dim n As Integer = 0

    ''' <summary>
    ''' Closes without writing anything back, so ticks made since the form loaded are dropped.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

        Me.Close()

    End Sub

    'tasto Conferma
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        Dim box As Object
        Dim obj As System.Type
        Dim classname As String

        ' Each check box writes its own state into prestazioni_giudiziali at the index in its Tag;
        ' indices of other categories are not in the panel and keep whatever the parcella already
        ' held. Rows hidden by the filter are unticked ones and are written too, as False.
        For Each box In FlowLayoutPanel1.Controls
            obj = box.GetType
            classname = obj.Name
            If classname = "CheckBox" Then
                ' Val turns the Tag, set to the index j when the row was built, back into a
                ' number, so the row built for j = 12 writes element 12.
                lavoro.parcelle(lavoro.parcella_attiva).prestazioni_giudiziali(Val(box.Tag)) = box.Checked
            ElseIf classname = "TextBox" Then
                If box.name = "txt85" Then
                    ' Empty, non-numeric or zero text is replaced by 1 before storing, so the
                    ' stored count is never zero; CInt rounds fractional input, so text that
                    ' rounds to zero is also replaced by 1.
                    If Not IsNumeric(box.text) OrElse CInt(box.text) = 0 Then
                        box.text = "1"
                    End If
                    lavoro.parcelle(lavoro.parcella_attiva).num_addetti85 = CInt(box.text)
                End If
                If box.name = "txt86" Then
                    If Not IsNumeric(box.text) OrElse CInt(box.text) = 0 Then
                        box.text = "1"
                    End If
                    lavoro.parcelle(lavoro.parcella_attiva).num_addetti86 = CInt(box.text)
                End If
            End If
        Next
        ' Second pass counts ticked rows to decide whether this argomento now holds any selection
        ' at all.
        Dim i As Integer = 0
        For Each controllo In FlowLayoutPanel1.Controls
            obj = controllo.GetType
            classname = obj.Name
            If classname = "CheckBox" Then
                If controllo.checked Then
                    i = i + 1
                End If
            End If
        Next
        ' With at least one tick the argomento is marked not empty and, only when Auto_insert is
        ' on, also marked inserted; with none it is marked empty and not inserted, whatever
        ' Auto_insert says.
        If i > 0 Then
            'se è stata selezionata almeno una prestazione
            lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).vuoto = False

            If Auto_insert = True Then
                lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).inserito = True
            End If
        Else
            'se NON è stata selezionata alcuna prestazione
            lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).vuoto = True
            lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).inserito = False
        End If
        ' The refresh macros run after the parcella is updated so the views show the new ticks;
        ' the session is then flagged as changed and not yet autosaved before the form closes.
        Esegui_macro(".mostra parcella attiva")
        Esegui_macro(".mostra lista")
        sessione_modificata = True
        sessione_autosalvata = False
        Me.Close()



    End Sub

    ''' <summary>
    ''' Escape closes without writing, like Label4; Enter runs the same steps as the Label3 confirm,
    ''' so a change to one path must be repeated in the other.
    ''' </summary>
    Private Sub frmPrestDorberel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
            Case Chr(Keys.Enter)
                Dim box As Object
                Dim obj As System.Type
                Dim classname As String

                For Each box In FlowLayoutPanel1.Controls
                    obj = box.GetType
                    classname = obj.Name
                    If classname = "CheckBox" Then
                        lavoro.parcelle(lavoro.parcella_attiva).prestazioni_giudiziali(Val(box.Tag)) = box.Checked
                    ElseIf classname = "TextBox" Then
                        If box.name = "txt85" Then
                            If Not IsNumeric(box.text) OrElse CInt(box.text) = 0 Then
                                box.text = "1"
                            End If
                            lavoro.parcelle(lavoro.parcella_attiva).num_addetti85 = CInt(box.text)
                        End If
                        If box.name = "txt86" Then
                            If Not IsNumeric(box.text) OrElse CInt(box.text) = 0 Then
                                box.text = "1"
                            End If
                            lavoro.parcelle(lavoro.parcella_attiva).num_addetti86 = CInt(box.text)
                        End If
                    End If
                Next
                Dim i As Integer = 0
                For Each controllo In FlowLayoutPanel1.Controls
                    obj = controllo.GetType
                    classname = obj.Name
                    If classname = "CheckBox" Then
                        If controllo.checked Then
                            i = i + 1
                        End If
                    End If
                Next
                If i > 0 Then
                    'se è stata selezionata almeno una prestazione
                    lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).vuoto = False

                    If Auto_insert = True Then
                        lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).inserito = True
                    End If
                Else
                    'se NON è stata selezionata alcuna prestazione
                    lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).vuoto = True
                    lavoro.parcelle(lavoro.parcella_attiva).argomenti(lavoro.argomento_attivo).inserito = False
                End If
                Esegui_macro(".mostra parcella attiva")
                Esegui_macro(".mostra lista")
                sessione_modificata = True
                sessione_autosalvata = False
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Unticks the filter, empties the panel and zeroes the visible-row count before rebuilding, so
    ''' each opening starts with only this category's rows, all shown.
    ''' </summary>
    Private Sub frmPrestDorberel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = False
        FlowLayoutPanel1.Controls.Clear()
        num_prestazioni_visibili = 0
        ' Each category code maps to a fixed, contiguous range of indices into
        ' prestazioni_giudiziali; the twelve ranges cover 1 to 102 without gaps or overlap, so
        ' each index belongs to one category. An unmatched code loads no rows and leaves Label2 as
        ' it was.
        Select Case categoria_giudiziale_selezionata

            Case "GIU_PREST01"
                Label2.Text = "Prestazioni relative a PREMESSE E FATTIBILITA'"
                For i = 1 To 3
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST02"
                Label2.Text = "Prestazioni relative a STIME E VALUTAZIONI"
                For i = 4 To 6
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST03"
                Label2.Text = "Prestazioni relative a RILIEVI STUDI ED ANALISI"
                For i = 7 To 11
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST04"
                Label2.Text = "Prestazioni relative a CONSULENZE E CURATELE"
                For i = 12 To 19
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST05"
                Label2.Text = "Prestazioni relative a PIANI ECONOMICI"
                For i = 20 To 22
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST06"
                Label2.Text = "Prestazioni relative a PROGETTAZIONE PRELIMINARE"
                For i = 23 To 40
                    Carica_prestazione(i)
                Next

            Case "GIU_PREST07"
                Label2.Text = "Prestazioni relative a PROGETTAZIONE DEFINITIVA"
                For i = 41 To 64
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST08"
                Label2.Text = "Prestazioni relative a PROGETTAZIONE ESECUTIVA"
                For i = 65 To 75
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST09"
                Label2.Text = "Prestazioni relative a PIANIFICAZIONE E PROGRAMMAZIONE"
                For i = 76 To 80
                    Carica_prestazione(i)
                Next
            Case "GIU_PREST10"
                ' Only this range contains 85 and 86, so only this category also gets the
                ' head-count label and text box controls.
                Label2.Text = "Prestazioni relative a ESECUZIONE DEI LAVORI"
                For i = 81 To 93

                    Carica_prestazione(i)
                Next
            Case "GIU_PREST11"
                Label2.Text = "Prestazioni relative a MONITORAGGI"
                For i = 94 To 96

                    Carica_prestazione(i)
                Next

            Case "GIU_PREST12"
                Label2.Text = "Prestazioni relative a VERIFICHE E COLLAUDI"
                For i = 97 To 102

                    Carica_prestazione(i)
                Next

        End Select

        ' Counts rows already ticked in the parcella to set up the filter box the same way
        ' ClickButton does after a click.
        Dim k As Integer = 0
        For Each controllo In FlowLayoutPanel1.Controls
            Dim type As Type = controllo.gettype
            Dim classname As String = type.Name

            If classname = "CheckBox" Then

                If controllo.checked Then
                    k = k + 1
                End If
            End If
        Next
        ' Case 1 uses the singular wording; any other count, zero included, builds the plural
        ' text, though zero also hides the box just below.
        Select Case k
            Case 1
                CheckBox1.Text = "Mostra solo la prestazione selezionata "
            Case Else

                CheckBox1.Text = "Mostra solo le " & k & " prestazioni selezionate"


        End Select

        If k > 0 Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False


        End If
        ' The filter is hidden when every panel control is a ticked check box, since filtering
        ' would hide nothing. In the 81 to 93 range the panel holds 13 check boxes plus the label
        ' and text box for 85 and 86, 17 controls, so k reaches at most 13 and the box stays shown
        ' even with all ticked.
        If k = FlowLayoutPanel1.Controls.Count Then
            CheckBox1.Visible = False
        End If

        ' num_prestazioni_visibili now equals the rows built by this load, for example 5 for the 7
        ' to 11 range.
        Label6.Text = "Seleziona tutte le " & num_prestazioni_visibili & " prestazioni"

    End Sub
    ''' <summary>
    ''' Builds one row exactly as Carica_prestazione does, except that the caption holds only the
    ''' description, without the code in front of it.
    ''' </summary>
    Sub Carica_prestazione_gara(ByVal j As Integer)
        num_prestazioni_visibili = num_prestazioni_visibili + 1
        Dim btn As New CheckBox
        Dim txt As New TextBox
        Dim lbl As New Label
        txt.BorderStyle = BorderStyle.FixedSingle
        lbl.AutoSize = True
        If j = 85 Then
            lbl.Text = "Numero direttori operativi "
        End If
        If j = 86 Then
            lbl.Text = "Numero ispettori di cantiere "
        End If
        lbl.Name = "lbl" & Format(j, "00")
        If j = 85 Then
            txt.Text = lavoro.parcelle(lavoro.parcella_attiva).num_addetti85
        End If
        If j = 86 Then
            txt.Text = lavoro.parcelle(lavoro.parcella_attiva).num_addetti86
        End If
        Dim v As New ToolTip


        If txt.Text = "0" Then
            txt.Text = "1"
        End If
        btn.Location = New Point(200, y)
        y = y + 1
        btn.Size = New Size(590, 45)
        btn.Font = New Font("Tahoma", 8)
        btn.Name = "btn" & Format(j, "00")

        If lavoro.parcelle(lavoro.parcella_attiva).prestazioni_giudiziali(j) Then
            btn.Checked = True

        Else
            btn.Checked = False

        End If
        btn.Text = prestazioni_giudiziali(j).descrizione


        If j Mod 2 = 0 Then
            btn.BackColor = Color.FromArgb(255, 240, 240, 130)
        Else
            btn.BackColor = Color.FromArgb(255, 240, 240, 180)
        End If
        btn.Tag = j


        Numero_box = Numero_box + 1
        FlowLayoutPanel1.Controls.Add(btn)
        If j = 85 Or j = 86 Then

            FlowLayoutPanel1.Controls.Add(lbl)
            txt.Name = "txt" & Format(j, "00")
            FlowLayoutPanel1.Controls.Add(txt)
        End If

        AddHandler btn.Click, AddressOf ClickButton
        AddHandler btn.MouseDown, AddressOf Mouse
        AddHandler btn.MouseHover, AddressOf MouseHoverButton
        AddHandler btn.MouseLeave, AddressOf MouseLeaveButton
    End Sub
    ''' <summary>
    ''' Builds the row for index j and appends it to the panel: a check box ticked from the
    ''' parcella's stored choice and captioned with code and description, plus, only for 85 and 86,
    ''' a label and a text box with the matching head count. The label and text box are created for
    ''' every j but join the panel only in that case.
    ''' </summary>
    Sub Carica_prestazione(ByVal j As Integer)
        num_prestazioni_visibili = num_prestazioni_visibili + 1
        Dim btn As New CheckBox
        Dim txt As New TextBox
        Dim lbl As New Label
        txt.BorderStyle = BorderStyle.FixedSingle
        lbl.AutoSize = True
        If j = 85 Then
            lbl.Text = "Numero direttori operativi "
        End If
        If j = 86 Then
            lbl.Text = "Numero ispettori di cantiere "
        End If
        lbl.Name = "lbl" & Format(j, "00")
        ' The stored count is shown as text, and a stored 0 is shown as 1, the same floor the
        ' confirm path applies when saving.
        If j = 85 Then
            txt.Text = lavoro.parcelle(lavoro.parcella_attiva).num_addetti85
        End If
        If j = 86 Then
            txt.Text = lavoro.parcelle(lavoro.parcella_attiva).num_addetti86
        End If
        Dim v As New ToolTip


        If txt.Text = "0" Then
            txt.Text = "1"
        End If
        btn.Location = New Point(200, y)
        y = y + 1
        btn.Size = New Size(590, 45)
        btn.Font = New Font("Tahoma", 8)
        ' Names are "btn" plus at least two digits, so j = 85 gives btn85, the key
        ' CheckBox1_CheckedChanged looks up; j = 7 gives btn07 and j = 102 gives btn102.
        btn.Name = "btn" & Format(j, "00")

        If lavoro.parcelle(lavoro.parcella_attiva).prestazioni_giudiziali(j) Then
            btn.Checked = True
        Else
            btn.Checked = False

        End If
        btn.Text = prestazioni_giudiziali(j).sigla & " - " & prestazioni_giudiziali(j).descrizione


        ' Even and odd indices get different background shades so neighbouring rows stand apart.
        If j Mod 2 = 0 Then
            btn.BackColor = Color.FromArgb(255, 240, 240, 130)
        Else
            btn.BackColor = Color.FromArgb(255, 240, 240, 180)
        End If
        ' The index kept in Tag is how the confirm and hover handlers find the array element this
        ' row belongs to.
        btn.Tag = j


        Numero_box = Numero_box + 1
        ' Adding the check box before its label and text box keeps btn85 ahead of lbl85 and txt85
        ' in the panel's control order, which the filter handler relies on.
        FlowLayoutPanel1.Controls.Add(btn)
        If j = 85 Or j = 86 Then

            FlowLayoutPanel1.Controls.Add(lbl)
            txt.Name = "txt" & Format(j, "00")
            FlowLayoutPanel1.Controls.Add(txt)
        End If

        ' Every new row shares the same handlers; ClickButton also handles clicks on the form
        ' itself.
        AddHandler btn.Click, AddressOf ClickButton
        AddHandler btn.MouseDown, AddressOf Mouse
        AddHandler btn.MouseHover, AddressOf MouseHoverButton
        AddHandler btn.MouseLeave, AddressOf MouseLeaveButton
    End Sub



    ''' <summary>
    ''' Runs after each row click, and on clicks on the form itself: it flags the session as
    ''' changed, recounts ticked rows into n and updates the filter box. Any exception is discarded
    ''' so a click never interrupts the form.
    ''' </summary>
    Private Sub ClickButton(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Try


            sessione_modificata = True
            sessione_autosalvata = False
            n = 0
            Dim box As Object
            Dim obj As System.Type
            Dim classname As String

            For Each box In FlowLayoutPanel1.Controls
                obj = box.GetType
                classname = obj.Name

                If classname = "CheckBox" Then

                    If box.checked Then
                        n = n + 1
                    End If
                End If
            Next
            Select Case n
                Case 1
                    CheckBox1.Text = "Mostra solo la prestazione selezionata "
                Case Else
                    CheckBox1.Text = "Mostra solo le " & n & " prestazioni selezionate"
            End Select

            If n > 0 Then
                CheckBox1.Visible = True
            Else
                CheckBox1.Visible = False
            End If
            ' As in Load, the box is hidden only when every panel control is a ticked check box.
            If n = FlowLayoutPanel1.Controls.Count Then
                CheckBox1.Visible = False
            End If

            ' When the filter is on and the last ticked row is unticked, the filter is turned off
            ' and every control is shown so the panel is not left empty; unticking a row while
            ' others stay ticked leaves it visible until the filter is set again.
            If CheckBox1.Checked And n = 0 Then
                CheckBox1.Checked = False

                For Each controllo In FlowLayoutPanel1.Controls
                    controllo.visible = True
                Next


            End If


        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Sets the tooltip of the hovered row. Before the GIU_CATEGORIA argomento is inserted it shows
    ''' the range over the eight work-type percentages; after that it shows the one percentage
    ''' picked by the parcella's Classe_giudiziale.
    ''' </summary>
    Private Sub MouseHoverButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover
        Try


            ' Any field between -1000 and 1000 replaces these starting values, so the scan ends
            ' with the minimum and maximum of the eight fields; values 0, 2, 5 and five more 2s
            ' give the text "da 0 a 5".
            Dim InfArbitrario As Double = 1000
            Dim SupArbitrario As Double = -1000
            Dim valore_prestazione As Double = 0

            ' The form raises this event too; when the sender is the form itself there is no row
            ' to describe, so it returns at once.
            Dim ButtonName As String = sender.GetType().ToString
            If ButtonName = "BELLANIX.frmPrestDorberel" Then
                Exit Sub
            End If

            Dim btn As CheckBox = sender

            ' Val of the Tag gives back the index j set when the row was built.
            Dim box_numero As Integer = Val(sender.tag)


            If Not lavoro.parcelle(lavoro.parcella_attiva).argomenti("GIU_CATEGORIA").inserito Then
                If prestazioni_giudiziali(sender.tag).perc_edilizia > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_edilizia
                End If
                If prestazioni_giudiziali(box_numero).perc_edilizia < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_edilizia
                End If

                If prestazioni_giudiziali(box_numero).perc_idraulica > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_idraulica
                End If
                If prestazioni_giudiziali(box_numero).perc_idraulica < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_idraulica
                End If

                If prestazioni_giudiziali(box_numero).perc_impianti > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_impianti
                End If
                If prestazioni_giudiziali(box_numero).perc_impianti < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_impianti
                End If


                If prestazioni_giudiziali(box_numero).perc_paesaggio > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_paesaggio
                End If
                If prestazioni_giudiziali(box_numero).perc_paesaggio < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_paesaggio
                End If

                If prestazioni_giudiziali(box_numero).perc_strutture > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_strutture
                End If
                If prestazioni_giudiziali(box_numero).perc_strutture < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_strutture
                End If

                If prestazioni_giudiziali(box_numero).perc_territorio > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_territorio
                End If
                If prestazioni_giudiziali(box_numero).perc_territorio < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_territorio
                End If

                If prestazioni_giudiziali(box_numero).perc_tlc > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_tlc
                End If
                If prestazioni_giudiziali(box_numero).perc_tlc < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_tlc
                End If

                If prestazioni_giudiziali(box_numero).perc_viabilità > SupArbitrario Then
                    SupArbitrario = prestazioni_giudiziali(box_numero).perc_viabilità
                End If
                If prestazioni_giudiziali(box_numero).perc_viabilità < InfArbitrario Then
                    InfArbitrario = prestazioni_giudiziali(box_numero).perc_viabilità
                End If

                ToolTip1.SetToolTip(btn, "Prestazione n." & box_numero & ": da " & InfArbitrario & " a " & SupArbitrario)
            Else

                ' Class ranges 1-8, 9-11, 12-17, 18-21, 22-23, 24-26, 27-34 and 35 each select one
                ' percentage field; a class outside 1 to 35 leaves valore_prestazione at 0.
                Select Case lavoro.parcelle(lavoro.parcella_attiva).Classe_giudiziale

                    Case 1 To 8
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_edilizia

                    Case 9 To 11
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_strutture
                    Case 12 To 17
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_impianti
                    Case 18 To 21
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_viabilità
                    Case 22 To 23
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_idraulica
                    Case 24 To 26
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_tlc
                    Case 27 To 34
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_paesaggio
                    Case 35
                        valore_prestazione = prestazioni_giudiziali(box_numero).perc_territorio
                End Select

                ' A zero or negative value is reported as not applicable, so an out-of-range class
                ' gives the same message as a field that holds 0; class 10 with perc_strutture 0,
                ' for example, shows the "non applicabile" text.
                If valore_prestazione > 0 Then


                    ToolTip1.SetToolTip(btn, "Prestazione n." & sender.tag & ": " & valore_prestazione)
                Else
                    ToolTip1.SetToolTip(btn, "Prestazione n." & sender.tag & ": non applicabile per questa categoria di opere")

                End If
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub MouseLeaveButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave


    End Sub

    Public Sub Mouse(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown

    End Sub


    ''' <summary>
    ''' When ticked, shows only ticked rows, and shows the label and text box of 85 and 86 only
    ''' while their check box stays shown; when unticked, shows every row and both head-count
    ''' controls.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged


        If CheckBox1.Checked Then
            Dim box As Object
            Dim obj As System.Type
            Dim classname As String

            For Each box In FlowLayoutPanel1.Controls
                obj = box.GetType
                classname = obj.Name

                If classname = "CheckBox" Then
                    box.visible = box.checked
                ElseIf classname = "Label" Then
                    If box.name = "lbl85" Then
                        ' Controls.Item finds btn85 by name; lbl85 only exists in a panel that
                        ' also holds btn85, and that check box came earlier in this same loop, so
                        ' its Visible already reflects the new filter.
                        If FlowLayoutPanel1.Controls.Item("btn85").Visible = True Then
                            box.visible = True
                        Else
                            box.visible = False
                        End If
                    End If
                    If box.name = "lbl86" Then
                        If FlowLayoutPanel1.Controls.Item("btn86").Visible = True Then
                            box.visible = True
                        Else
                            box.visible = False
                        End If
                    End If

                ElseIf classname = "TextBox" Then

                    If box.name = "txt85" Then
                        If FlowLayoutPanel1.Controls.Item("btn85").Visible = True Then
                            box.visible = True
                        Else
                            box.visible = False
                        End If
                    End If
                    If box.name = "txt86" Then
                        If FlowLayoutPanel1.Controls.Item("btn86").Visible = True Then
                            box.visible = True
                        Else
                            box.visible = False
                        End If
                    End If

                End If
            Next
            ' Recounts ticked rows so the shared n matches the panel after filtering.
            n = 0
            For Each controllo In FlowLayoutPanel1.Controls
                obj = controllo.GetType
                classname = obj.Name

                If classname = "CheckBox" Then

                    If controllo.checked Then
                        n = n + 1
                    End If
                End If
            Next
        Else
            Dim box As Object
            Dim obj As System.Type
            Dim classname As String
            ' Every check box and the 85 and 86 label and text box become visible again; the load
            ' routines add no other control types to the panel.
            For Each box In FlowLayoutPanel1.Controls
                obj = box.GetType
                classname = obj.Name
                If classname = "CheckBox" Then
                    box.visible = True


                ElseIf classname = "Label" Then

                    If box.name = "lbl85" Then

                        box.visible = True

                    End If
                    If box.name = "lbl86" Then

                        box.visible = True

                    End If
                ElseIf classname = "TextBox" Then


                    If box.Name = "txt85" Then

                        box.Visible = True

                    End If
                    If box.Name = "txt86" Then

                        box.Visible = True

                    End If
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Ticks every row and refreshes the filter box. Setting Checked in code does not raise Click,
    ''' so ClickButton does not run here and its counting is repeated; the session is flagged as
    ''' changed only later, on confirm.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        n = 0
        Dim box As Object
        Dim obj As System.Type
        Dim classname As String

        For Each box In FlowLayoutPanel1.Controls
            obj = box.GetType
            classname = obj.Name
            If classname = "CheckBox" Then
                box.checked = True
                n = n + 1
            End If
        Next

        Select Case n
            Case 1
                CheckBox1.Text = "Mostra solo la prestazione selezionata "
            Case Else
                CheckBox1.Text = "Mostra solo le " & n & " prestazioni selezionate"
        End Select

        If n > 0 Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If
        ' With 85 and 86 loaded, n is 13 while the panel holds 17 controls, so the filter box
        ' stays visible after ticking everything.
        If n = FlowLayoutPanel1.Controls.Count Then
            CheckBox1.Visible = False
        End If
        ' Ticking rows does not change CheckBox1, so its handler is called directly to reapply the
        ' filter and bring back the rows it had hidden.
        If CheckBox1.Checked Then
            CheckBox1_CheckedChanged(CheckBox1, EventArgs.Empty)
        End If
    End Sub

End Class
