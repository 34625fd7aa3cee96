' Collects one entry of the shared ww.parcelle array, chosen by ww.indice, and walks the user
' through the entries one screen at a time. Load fills the controls from the stored entry or from
' registry defaults. Label3_Click (forward) and Label6_Click (back) parse the chosen class, the
' tree checkboxes, the expense slider and the amount back into that entry, then change ww.indice
' and close the form. The amount can be typed either as a value in Text1 or as a percentage of
' ww.eImporto_delle_opere in Text2; whichever box has a white background is treated as the input
' when saving. Combo1_KeyUp and List1 give a type-to-filter picker over the class list.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmPROINT01
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set True once a class is committed from the filtered list, either automatically on a single
	''' match or by a List1 selection, and False when typing yields no match.
	''' </summary>
	Dim classe_scelta As Boolean
	
    ''' <summary>
    ''' Hides the suggestion list whenever the class text is blanked, including when Back or Delete
    ''' clears it in Combo1_KeyUp.
    ''' </summary>
    Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
		If Trim(Combo1.Text) = "" Then
			List1.Visible = False
		End If
	End Sub
	
	
	
	''' <summary>
	''' Builds a filtered suggestion list in List1 as the user types into Combo1, using a
	''' case-insensitive substring match against every combo item from index 1 upward. For example,
	''' typing "ii/" lists every entry whose text contains "II/". Exactly one match is written
	''' straight into Combo1 and selected, so the next keystroke replaces it.
	''' </summary>
	Private Sub Combo1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Combo1.KeyUp
		Dim i As Integer
		With List1
            Select Case eventArgs.KeyCode
                ' Cursor, End and Shift keys only hide the list and do not refilter, so moving the
                ' caret does not reopen suggestions.
                Case Keys.ShiftKey, Keys.End, Keys.Left To Keys.Down
                    List1.Visible = False

                ' Back and Delete wipe the whole text rather than one character, which in turn
                ' hides the list through Combo1_TextChanged.
                Case Keys.Back, Keys.Delete
                    Combo1.Text = ""
                Case Else
                    If classe_scelta Then classe_scelta = False
                    .Items.Clear()
                    For i = 1 To Combo1.Items.Count - 1
                        If InStr(LCase(Combo1.Items.Item(i).ToString), LCase(Combo1.Text)) > 0 Then
                            List1.Items.Add(Combo1.Items.Item(i).ToString)
                        End If
                    Next
                    Select Case .Items.Count
                        Case 0
                            classe_scelta = False
                            List1.Visible = False

                        ' A unique match is accepted at once; the list is emptied but its Visible
                        ' state is left as it was.
                        Case 1
                            Combo1.Text = CStr(.Items.Item(0))
                            classe_scelta = True
                            List1.Items.Clear()
                            Combo1.SelectAll()

                        Case Else
                            List1.Visible = True
                    End Select

            End Select
        End With
    End Sub


    ''' <summary>
    ''' Fills the screen for the entry at ww.indice. Statements that set Text2.Text fire
    ''' Text2_TextChanged, which rewrites Text1, so Text1 is always assigned after Text2 here.
    ''' </summary>
    Private Sub frmPROINT01_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' ww.DM2001 switches between the tree of optional services (tw1) and the
        ' expense-percentage slider with its rounding checkbox; only one of the two sets is
        ' visible.
        If ww.DM2001 Then
            Label10.Visible = True
            tw1.Visible = True
            Label11.Visible = False
            Label12.Visible = False
            HScrollBar1.Visible = False
            CheckBox1.Visible = False
        Else
            Label10.Visible = False
            tw1.Visible = False
            Label11.Visible = True
            Label12.Visible = True
            HScrollBar1.Visible = True
            CheckBox1.Visible = True
            ' The slider holds the percentage times 100, for example 2.5 stored as 250, which
            ' Label12 shows as "2.50 %".
            Me.HScrollBar1.Value = ww.parcelle(ww.indice).percentuale_spese_L143 * 100
            Label12.Text = Format(HScrollBar1.Value / 100, "0.00") & " %"
        End If

        ' A zero linked percentage means the entry was saved as a fixed amount, so the form starts
        ' in amount mode; otherwise it starts in percentage mode with the amount recomputed from
        ' the percentage.
        If ww.parcelle(ww.indice).Percentuale_Importo_Linkato = 0 Then
            Text2.Text = Format(0, "#,##0.00")
            Text1.Text = ww.parcelle(ww.indice).eImporto_delle_opere
            ' Calling the focus handlers directly sets the colours that mark Text1 as the active
            ' input, which Label3_Click later reads to decide how to save.
            Text1_Enter(Me, Nothing)
            Text1_GotFocus(Me, Nothing)
        Else
            Text2.Text = ww.parcelle(ww.indice).Percentuale_Importo_Linkato
            Text2.SelectAll()
            ' Uses whatever ww.eImporto_delle_opere holds at this point; it is refreshed from
            ' Lavoro only at the end of this method.
            Text1.Text = Euro(ww.eImporto_delle_opere * ww.parcelle(ww.indice).Percentuale_Importo_Linkato / 100)
            Text2_Enter(Me, Nothing)
            Text2_GotFocus(Me, Nothing)
        End If
        Combo2.Items.Clear()
        ' Entry 1 is the main class and hides Frame1; later entries are numbered from 1, so
        ' ww.indice = 3 shows " 2a prestazione specialistica".
        Select Case ww.indice
            Case 1
                label2.Text = " Classe e categoria principale"
                Frame1.Visible = False
                Label1.Item(0).Visible = True ' Indicate
            Case Else
                label2.Text = " " & ww.indice - 1 & "a prestazione specialistica"
                Frame1.Visible = True
                Label1.Item(0).Visible = False ' Indicate
        End Select
        Carica_oggetto_parcelle(Combo2)
        If ww.parcelle(ww.indice).Oggetto <> "" Then
            Combo2.Text = ww.parcelle(ww.indice).Oggetto
        Else
            ' Registry defaults exist only for the first four entries, matching the SaveSetting
            ' calls in Label3_Click and Label6_Click.
            If ww.indice <= 4 Then
                Combo2.Text = GetSetting("BELLANIX", "Layout", "Prest " & ww.indice, "")
            Else
                Combo2.Text = ""
            End If
        End If

        Carica_classi_in_combo(Me.Combo1)
        ' A class code above zero means the entry already has a recognised class, so its stored
        ' description is shown instead of the default.
        If ww.parcelle(ww.indice).Classe_categoria_principale > 0 Then
            Me.Combo1.Text = ww.parcelle(ww.indice).Descrizione_Classe_categoria_principale
        Else
            If ww.indice <= 4 Then
                Me.Combo1.Text = GetSetting("BELLANIX", "Layout", "Type " & ww.indice, "")
            Else
                Me.Combo1.Text = ""
            End If
        End If

        Carica_integrative(Me.tw1)

        ' Label8 reports the total from Lavoro, and Text2_TextChanged and _Label1_4_Click compute
        ' against this refreshed value.
        ww.eImporto_delle_opere = Lavoro.eImporto_delle_opere
        If ww.eImporto_delle_opere > 0 Then
            Label8.Text = "di " & Format(ww.eImporto_delle_opere, "#,##0.00") & " Euro"
        Else
            Label8.Text = "<importo totale opere non specificato>"
        End If
    End Sub

    ''' <summary>
    ''' Forward button: copies the screen into ww.parcelle(ww.indice), validates it, then closes the
    ''' form with ww.indice advanced by one. Description, class text and registry defaults are
    ''' written before the class is validated, so an unrecognised class still leaves them saved.
    ''' </summary>
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        Dim i As Short
        Dim s As String
        ww.parcelle(ww.indice).Oggetto = Combo2.Text
        If ww.indice <= 4 Then SaveSetting("BELLANIX", "Layout", "Prest " & ww.indice, Combo2.Text)
        ww.parcelle(ww.indice).Descrizione_Classe_categoria_principale = Combo1.Text
        If ww.indice <= 4 Then SaveSetting("BELLANIX", "Layout", "Type " & ww.indice, Combo1.Text)
        ' Finds the typed text among the combo items so its index can be stored; with no exact
        ' match SelectedIndex keeps its previous value.
        For i = 0 To Combo1.Items.Count - 1
            If Combo1.Items.Item(i).ToString = ww.parcelle(ww.indice).Descrizione_Classe_categoria_principale Then
                Combo1.SelectedIndex = i
                Exit For
            End If
        Next i
        ww.parcelle(ww.indice).Indice_descrizione_classe_categoria = Combo1.SelectedIndex
        ' The class code is read from the first five characters, so the list entries must start
        ' with these space-padded labels. For example, "III/b..." gives 12, and an empty text
        ' gives 0.
        s = Microsoft.VisualBasic.Left(Combo1.Text, 5)
        If s = "" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 0
        ElseIf s = "I/a  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 1
        ElseIf s = "I/b  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 2
        ElseIf s = "I/c  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 3
        ElseIf s = "I/d  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 4
        ElseIf s = "I/e  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 5
        ElseIf s = "I/f  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 6
        ElseIf s = "I/g  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 7
        ElseIf s = "II/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 8
        ElseIf s = "II/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 9
        ElseIf s = "II/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 10
        ElseIf s = "III/a" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 11
        ElseIf s = "III/b" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 12
        ElseIf s = "III/c" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 13
        ElseIf s = "IV/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 14
        ElseIf s = "IV/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 15
        ElseIf s = "IV/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 16
        ElseIf s = "V    " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 17
        ElseIf s = "VI/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 18
        ElseIf s = "VI/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 19
        ElseIf s = "VII/a" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 20
        ElseIf s = "VII/b" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 21
        ElseIf s = "VII/c" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 22
        ElseIf s = "VIII " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 23
        ElseIf s = "IX/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 24
        ElseIf s = "IX/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 25
        ElseIf s = "IX/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 26
        Else
            frmMsg.Label1.Text = "Classe non riconosciuta."
            Combo1.Text = ""
            frmMsg.ShowDialog()
            Exit Sub
        End If
        ' Saves the slider as a percentage string with three decimals, for example 250 becomes
        ' "2.500", and relies on implicit conversion into the field.
        ww.parcelle(ww.indice).percentuale_spese_L143 = Format(HScrollBar1.Value / 100, "0.000")

        With ww.parcelle(ww.indice)
            ' Each phase flag in ww.fasi controls whether its tree branch is read at all; the
            ' flags of a skipped phase keep their previous values. Child nodes are read by
            ' position, so the order of the nodes under each key must match these assignments.
            If ww.fasi(1) Then
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(0).Checked = True Then .Inte_M = 1 Else .inte_M = 0 '     MG
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(1).Checked = True Then .Inte_N = 1 Else .inte_N = 0 '     Liv I NO
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(2).Checked = True Then .Inte_O1 = 1 Else .inte_O1 = 0 '   Liv II
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(3).Checked = True Then .Inte_O2 = 1 Else .inte_O2 = 0 '   Liv III
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(4).Checked = True Then .Inte_O3 = 1 Else .inte_O3 = 0 '    Liv IV
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(5).Checked = True Then .Inte_O4 = 1 Else .inte_O4 = 0 '   Liv V
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(6).Checked = True Then .Inte_O5 = 1 Else .inte_O5 = 0 '   Liv VI
            End If
            If ww.fasi(2) Then
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(0).Checked = True Then .Inte_P = 1 Else .inte_P = 0 '  rel
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(1).Checked = True Then .Inte_Q = 1 Else .inte_Q = 0 '  CSA
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(2).Checked = True Then .Inte_R1 = 1 Else .inte_R1 = 0 ' 	PFTE e DEF_ESE
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(3).Checked = True Then .Inte_R2 = 1 Else .inte_R2 = 0 ' COORD Sicu
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(4).Checked = True Then .Inte_R3 = 1 Else .inte_R3 = 0 ' PSC
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(5).Checked = True Then .Inte_R4 = 1 Else .inte_R4 = 0 ' POS
            End If
            If ww.fasi(3) Then
                If tw1.Nodes.Item("KPREINT30").Nodes.Item(0).Checked = True Then .Inte_S = 1 Else .inte_S = 0 '   DL
            End If
            If ww.fasi(4) Then
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(0).Checked = True Then .Inte_L2 = 1 Else .inte_L2 = 0 '     col giu
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(1).Checked = True Then .Inte_L3 = 1 Else .inte_L3 = 0 '     analisi
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(2).Checked = True Then .Inte_L4_1 = 1 Else .inte_L4_1 = 0 ' Contabi
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(3).Checked = True Then .Inte_L4_2 = 1 Else .inte_L4_2 = 0 ' stato av
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(4).Checked = True Then .Inte_L4_5 = 1 Else .inte_L4_5 = 0 ' collaudo
            End If
        End With

        ' A white Text2 marks percentage mode. The amount is then rebuilt from the percentage, for
        ' example 25 of 200000 gives 50000. Otherwise the typed amount is kept and the percentage
        ' is stored as 0.
        If System.Drawing.ColorTranslator.ToOle(Me.Text2.BackColor) = RGB(255, 255, 255) Then
            ww.parcelle(ww.indice).Percentuale_Importo_Linkato = dd(Text2.Text)
            ww.parcelle(ww.indice).in_percentuale = True
            ww.parcelle(ww.indice).eImporto_delle_opere = Euro(ww.eImporto_delle_opere * ww.parcelle(ww.indice).Percentuale_Importo_Linkato / 100)
        Else
            ww.parcelle(ww.indice).Percentuale_Importo_Linkato = 0
            ww.parcelle(ww.indice).in_percentuale = False
            ww.parcelle(ww.indice).eImporto_delle_opere = Euro(Text1.Text)
        End If


        ' For any entry after the first, a zero amount ends the sequence: ww.num_parcelle records
        ' the current index, for example 3 on the third screen, and ww.indice is left at -1.
        If ww.indice > 1 Then
            If ww.parcelle(ww.indice).eImporto_delle_opere = 0 Then
                ww.num_parcelle = ww.indice
                ww.indice = -1
                Me.Close()
                Exit Sub
            End If
        End If

        ' The description and class are required only when the entry has a positive amount.
        If Trim(Me.Combo2.Text) = "" And ww.parcelle(ww.indice).eImporto_delle_opere > 0 Then
            frmMsg.Label1.Text = "Prima di passare al quadro successivo, dovete indicare la descrizione delle opere."
            frmMsg.ShowDialog()
            Exit Sub
        End If
        If Trim(Me.Combo1.Text) = "" And ww.parcelle(ww.indice).eImporto_delle_opere > 0 Then
            frmMsg.Label1.Text = "Prima di passare al quadro successivo, dovete indicare una classe e categoria delle opere."
            frmMsg.ShowDialog()
            Exit Sub
        End If
        ' ww.indice is incremented after Close, so code that runs during closing still sees the
        ' index of the entry just saved.
        Me.Close()
        ww.indice = ww.indice + 1
    End Sub

    ''' <summary>
    ''' Leaves without saving anything and sets ww.indice to -3.
    ''' </summary>
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click
        ww.indice = -3
        Me.Close()
    End Sub

    ''' <summary>
    ''' Back button: saves the screen exactly as Label3_Click does, including the class parse and
    ''' the checkbox flags, then moves ww.indice down by one. It does not check for a missing
    ''' description, a missing class or a zero amount, and it does not set in_percentuale.
    ''' </summary>
    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        Dim i As Short
        Dim s As String
        ww.parcelle(ww.indice).Oggetto = Combo2.Text
        If ww.indice <= 4 Then SaveSetting("BELLANIX", "Layout", "Prest " & ww.indice, Combo2.Text)
        ww.parcelle(ww.indice).Descrizione_Classe_categoria_principale = Combo1.Text
        If ww.indice <= 4 Then SaveSetting("BELLANIX", "Layout", "Type " & ww.indice, Combo1.Text)
        For i = 0 To Combo1.Items.Count - 1
            If Combo1.Items.Item(i).ToString = ww.parcelle(ww.indice).Descrizione_Classe_categoria_principale Then
                Combo1.SelectedIndex = i
                Exit For
            End If
        Next i
        ww.parcelle(ww.indice).Indice_descrizione_classe_categoria = Combo1.SelectedIndex
        ' Same five-character prefix table as in Label3_Click; both tables must be kept identical
        ' when classes change.
        s = Microsoft.VisualBasic.Left(Combo1.Text, 5)
        If s = "" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 0
        ElseIf s = "I/a  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 1
        ElseIf s = "I/b  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 2
        ElseIf s = "I/c  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 3
        ElseIf s = "I/d  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 4
        ElseIf s = "I/e  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 5
        ElseIf s = "I/f  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 6
        ElseIf s = "I/g  " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 7
        ElseIf s = "II/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 8
        ElseIf s = "II/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 9
        ElseIf s = "II/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 10
        ElseIf s = "III/a" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 11
        ElseIf s = "III/b" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 12
        ElseIf s = "III/c" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 13
        ElseIf s = "IV/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 14
        ElseIf s = "IV/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 15
        ElseIf s = "IV/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 16
        ElseIf s = "V    " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 17
        ElseIf s = "VI/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 18
        ElseIf s = "VI/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 19
        ElseIf s = "VII/a" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 20
        ElseIf s = "VII/b" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 21
        ElseIf s = "VII/c" Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 22
        ElseIf s = "VIII " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 23
        ElseIf s = "IX/a " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 24
        ElseIf s = "IX/b " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 25
        ElseIf s = "IX/c " Then
            ww.parcelle(ww.indice).Classe_categoria_principale = 26
        Else
            frmMsg.Label1.Text = "Classe non riconosciuta."
            Combo1.Text = ""
            frmMsg.ShowDialog()
            Exit Sub
        End If
        ww.parcelle(ww.indice).percentuale_spese_L143 = Format(HScrollBar1.Value / 100, "0.000")

        With ww.parcelle(ww.indice)
            If ww.fasi(1) Then
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(0).Checked = True Then .Inte_M = 1 Else .inte_M = 0 '     MG
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(1).Checked = True Then .Inte_N = 1 Else .inte_N = 0 '     Liv I NO
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(2).Checked = True Then .Inte_O1 = 1 Else .inte_O1 = 0 '   Liv II
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(3).Checked = True Then .Inte_O2 = 1 Else .inte_O2 = 0 '   Liv III
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(4).Checked = True Then .Inte_O3 = 1 Else .inte_O3 = 0 '    Liv IV
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(5).Checked = True Then .Inte_O4 = 1 Else .inte_O4 = 0 '   Liv V
                If tw1.Nodes.Item("KPREINT10").Nodes.Item(6).Checked = True Then .Inte_O5 = 1 Else .inte_O5 = 0 '   Liv VI
            End If
            If ww.fasi(2) Then
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(0).Checked = True Then .Inte_P = 1 Else .inte_P = 0 '  rel
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(1).Checked = True Then .Inte_Q = 1 Else .inte_Q = 0 '  CSA
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(2).Checked = True Then .Inte_R1 = 1 Else .inte_R1 = 0 ' 	PFTE e DEF_ESE
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(3).Checked = True Then .Inte_R2 = 1 Else .inte_R2 = 0 ' COORD Sicu
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(4).Checked = True Then .Inte_R3 = 1 Else .inte_R3 = 0 ' PSC
                If tw1.Nodes.Item("KPREINT20").Nodes.Item(5).Checked = True Then .Inte_R4 = 1 Else .inte_R4 = 0 ' POS
            End If
            If ww.fasi(3) Then
                If tw1.Nodes.Item("KPREINT30").Nodes.Item(0).Checked = True Then .Inte_S = 1 Else .inte_S = 0 '   DL
            End If
            If ww.fasi(4) Then
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(0).Checked = True Then .Inte_L2 = 1 Else .inte_L2 = 0 '     col giu
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(1).Checked = True Then .Inte_L3 = 1 Else .inte_L3 = 0 '     analisi
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(2).Checked = True Then .Inte_L4_1 = 1 Else .inte_L4_1 = 0 ' Contabi
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(3).Checked = True Then .Inte_L4_2 = 1 Else .inte_L4_2 = 0 ' stato av
                If tw1.Nodes.Item("KPREINT40").Nodes.Item(4).Checked = True Then .Inte_L4_5 = 1 Else .inte_L4_5 = 0 ' collaudo
            End If
        End With

        ' The same background-colour test as in Label3_Click decides between percentage mode and
        ' amount mode.
        If System.Drawing.ColorTranslator.ToOle(Me.Text2.BackColor) = RGB(255, 255, 255) Then
            ww.parcelle(ww.indice).Percentuale_Importo_Linkato = dd(Text2.Text)
            ww.parcelle(ww.indice).eImporto_delle_opere = Euro(ww.eImporto_delle_opere * ww.parcelle(ww.indice).Percentuale_Importo_Linkato / 100)
        Else
            ww.parcelle(ww.indice).Percentuale_Importo_Linkato = 0
            ww.parcelle(ww.indice).eImporto_delle_opere = Euro(Text1.Text)
        End If

        ' The entry is saved first, so when the user comes forward again Load finds this entry's
        ' values.
        ww.indice = ww.indice - 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' A single selection is enough to commit a suggestion, because it is routed to the
    ''' double-click handler.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        List1_DoubleClick(List1, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Commits the highlighted suggestion into Combo1, empties and hides the list, and selects the
    ''' text so further typing starts a new search.
    ''' </summary>
    Private Sub List1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.DoubleClick
        List1.Visible = False
        Combo1.Text = List1.Text
        List1.Items.Clear()
        classe_scelta = True
        Combo1.SelectAll()
    End Sub


	Private Sub Text1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.DoubleClick
		Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Chr(5)))
	End Sub

    ''' <summary>
    ''' Marks Text1 as the active input, white against a non-white Text2, which switches the entry
    ''' to amount mode, and clears the stored linked percentage.
    ''' </summary>
    Private Sub Text1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Enter
        Text2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        Text1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        ww.parcelle(ww.indice).Percentuale_Importo_Linkato = 0
        Text1.SelectAll()
    End Sub

    ''' <summary>
    ''' Repeats the Text1_Enter colouring and reset so that focus reached without an Enter event
    ''' gives the same mode.
    ''' </summary>
    Private Sub Text1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.GotFocus
        Text2.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        Text1.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        ww.parcelle(ww.indice).Percentuale_Importo_Linkato = 0
    End Sub

    ''' <summary>
    ''' Turns a typed period into a comma, so a period typed in the amount is stored as a comma
    ''' before dd parses the text.
    ''' </summary>
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		If eventArgs.KeyChar = "." Then eventArgs.KeyChar = ","
	End Sub

	
	Private Sub Text2_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.DoubleClick
		Text2_KeyPress(Text2, New System.Windows.Forms.KeyPressEventArgs(Chr(5)))
	End Sub
	
	''' <summary>
	''' Makes Text2 white and Text1 non-white, which is the state Label3_Click reads as percentage
	''' mode.
	''' </summary>
	Private Sub Text2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Enter
		Text1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
		Text2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
	End Sub
    Private Sub Text2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.GotFocus
        Text1.BackColor = System.Drawing.ColorTranslator.FromOle(&HC0FFFF)
        Text2.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub
    ''' <summary>
    ''' Same period-to-comma conversion as Text1_KeyPress, for the percentage box.
    ''' </summary>
    Private Sub Text2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text2.KeyPress
		If eventArgs.KeyChar = "." Then eventArgs.KeyChar = ","
		
	End Sub
	
	''' <summary>
	''' Keeps Text1 in step with the percentage: with a total of 200000 and Text2 = "12,5" it shows
	''' 25,000.00 in the "#,##0.00" pattern. Without a positive total the amount is blanked.
	''' </summary>
	Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
		If ww.eImporto_delle_opere > 0 Then
			Text1.Text = Format(Euro(CDec(CDbl(ww.eImporto_delle_opere) * dd(Text2.Text) / 100)), "#,##0.00")
		Else
			Text1.Text = ""
		End If
	End Sub
	
	
	''' <summary>
	''' Converts the amount in Text1 back into a percentage of the total, passed through Quattro: an
	''' amount of 50000 of 200000 gives 100 / (200000 / 50000) = 25. It does nothing when the total
	''' or the amount is not positive, which also avoids dividing by zero. Focus then goes to
	''' whichever box holds a usable value.
	''' </summary>
	Private Sub _Label1_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Label1_4.Click
		
		If ww.eImporto_delle_opere > 0 Then
			If dd(Text1.Text) > 0 Then
				Text2.Text = Quattro(100 / (CDbl(ww.eImporto_delle_opere) / dd(Text1.Text)))
				If dd(Text2.Text) > 0 Then
					Text2.Focus()
				Else
					Text1.Focus()
				End If
			End If
		End If
	End Sub


    ''' <summary>
    ''' Keeps Label12 in the same "0.00 %" form that Load uses, dividing the slider value by 100.
    ''' </summary>
    Private Sub HScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        Label12.Text = Format(HScrollBar1.Value / 100, "0.00") & " %"
    End Sub
    ''' <summary>
    ''' Mirrors CheckBox1 and is written only in CheckBox1_CheckedChanged.
    ''' </summary>
    Dim round As Boolean = True
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        round = CheckBox1.Checked
        ' With rounding on, arrow steps move one whole percentage point (100 units), and the
        ' current value is truncated to a whole point, for example 275 becomes 200, shown as "2.00
        ' %".
        If round Then
            HScrollBar1.SmallChange = 100
            HScrollBar1.LargeChange = 1000
            HScrollBar1.Value = (HScrollBar1.Value \ 100) * 100
            Label12.Text = Format(HScrollBar1.Value / 100, "0.00") & " %"
        Else
            ' With rounding off, arrow steps move 0.01 of a point, and the current value is kept
            ' as it is.
            HScrollBar1.SmallChange = 1
            HScrollBar1.LargeChange = 1000

        End If
    End Sub
End Class
