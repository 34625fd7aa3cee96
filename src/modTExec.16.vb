' Collects the list of services through a chain of dialogs and rebuilds the private-works parcels,
' plus a routine that shows every parcel and the summary. T_Coordinata_privati resets the shared
' ww state with 11 blank entries and checks that the works amount is set. It then shows forms
' chosen by ww.indice until the value drops below -1.
Partial Module modTExec


    Public Sub T_Coordinata_privati(ByVal l As clsLavoro)
        Dim i As Integer
        ww.parcelle.Clear()
        For i = 1 To 11
            aggiungi_WW_parcella(ww)
        Next
        ww.indice = 0
        ww.DM2001 = False
        If Lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito = False Or Lavoro.eImporto_delle_opere = 0 Then
            My.Forms.frmMsg.Label1.Text = "Impossibile procedere perchè l'importo opere non è specificato. Indicatelo nei Dati generali dell'opera."
            My.Forms.frmMsg.ShowDialog()
            Exit Sub
        End If
        If Lavoro.parcelle.Count > 1 And sessione_modificata Then
            ' Preset to True, so only a change made during the dialog stops here.
            Risposta = True
            My.Forms.frmSiNo.Label1.Text = "Le prestazioni già indicate verranno sostituite. Volete procedere senza salvare ?"
            My.Forms.frmSiNo.ShowDialog()
            If Risposta = False Then Exit Sub
        End If
        'Primo loop : ottenimento lista delle prestazioni
        While ww.indice > -2
            Select Case ww.indice
                Case 0
                    My.Forms.frmPROINT00.ShowDialog()
                Case -1
                    My.Forms.frmPROINT02.ShowDialog()
                Case Is >= 1
                    If ww.indice <= 11 Then
                        My.Forms.frmPROINT01.ShowDialog()
                    Else
                        My.Forms.frmMsg.Label1.Text = "max 10 prestazioni specialisriche"
                        My.Forms.frmMsg.ShowDialog()
                        ww.indice = -1
                    End If
            End Select
        End While
        ' Exit values other than -3, such as -2, go on to build.
        If ww.indice = -3 Then Exit Sub ' interruzione richiesta
        'Chiamata a seconda del tipo di lavoro
        Select Case sotto_versione
            Case 0, 1
                Esegui_macro(".togli tutto")
                Crea_Pro_Int_privati()
            Case 2
            Case 3
        End Select
    End Sub
    Public Sub T_Mostra_tutto(ByVal l As clsLavoro)
        Dim i As Integer
        ' Starts at 2, so with Count 1 only the summary is shown.
        For i = 2 To Lavoro.parcelle.Count
            Esegui_macro(".mostra parcella " & CStr(i))
        Next
        Esegui_macro(".mostra riepilogo")
    End Sub


End Module
