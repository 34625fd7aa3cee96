' Builds and reorders a grid on frmReorder from the items of Lavoro.parcelle, and adds two
' helpers: one fills a list of categories, the other appends an item to a collection.
' disegna_tabella writes each item from the second onward into one grid row, adds row and column
' totals, and hides empty columns. Riordina_tabella reads the row order back from the two-digit
' prefixes that disegna_tabella writes, then rebuilds the collection through Esegui_macro
' commands. The grid must therefore be drawn before it is reordered.
Option Explicit On

Imports C1.Win.C1FlexGrid
Partial Module modCOMPENSI

    ''' <summary>
    ''' Fills frmReorder.c1f from Lavoro.parcelle, with row 0 as the header. Item t, counting from
    ''' 2, lands in row t-1, so the first item gets no row.
    ''' </summary>
    Sub disegna_tabella()
        frmReorder.c1f.Clear()
        frmReorder.c1f.Rows.Count = Lavoro.parcelle.Count
        For t = 0 To Lavoro.parcelle.Count - 1
            frmReorder.c1f.Rows(t).Height = 80
            frmReorder.c1f.Rows(t).StyleDisplay.Font = New Font("Trebuchet MS", 10, FontStyle.Regular)
            frmReorder.c1f.Rows(t).StyleDisplay.BackColor = Color.White
        Next
        frmReorder.c1f.Rows(0).StyleDisplay.Font = New Font("Trebuchet MS", 9, FontStyle.Bold)
        frmReorder.c1f.Rows(0).StyleDisplay.BackColor = Color.LightGray
        frmReorder.c1f.Cols.Count = 16
        For t = 1 To 15
            frmReorder.c1f.Cols(t).Width = 120
            frmReorder.c1f.Cols(t).Format = "c"
        Next
        frmReorder.c1f.Cols(0).Width = 200
        frmReorder.c1f.Cols(0).AllowSorting = True
        frmReorder.c1f.Rows(0).Height = 80
        frmReorder.c1f.Cols(0).StyleDisplay.WordWrap = True
        frmReorder.c1f.Cols(0).StyleDisplay.TextAlign = TextAlignEnum.CenterCenter
        For t = 2 To 13
            frmReorder.c1f.Rows(0).StyleDisplay.TextAlign = TextAlignEnum.RightCenter
        Next
        ' Item is indexed here from 2 up to Count. The label prefix is the row number, so item 4
        ' gives "03." followed by its text.
        For t = 2 To Lavoro.parcelle.Count
            ' And does not short-circuit, so argomenti(1) is read even when oggetto is empty.
            If Lavoro.parcelle.Item(t).oggetto <> "" And Lavoro.parcelle.Item(t).argomenti(1).inserito Then
                frmReorder.c1f.Item(t - 1, 0) = Format(t - 1, "00") & "." & Lavoro.parcelle.Item(t).oggetto
            Else
                frmReorder.c1f.Item(t - 1, 0) = Format(t - 1, "00") & "." & Lavoro.parcelle.Item(t).descrizione
            End If
            frmReorder.c1f.Item(t - 1, 1) = Lavoro.parcelle.Item(t).eimporto_delle_opere
            For y = 2 To 13
                ' When CheckBox1 is checked, a zero or negative amount leaves the cell blank
                ' instead of showing it.
                If Lavoro.parcelle.Item(t).eimponibile_suddiviso(y - 1) > 0 Or frmReorder.CheckBox1.Checked = False Then
                    frmReorder.c1f.Item(t - 1, y) = Lavoro.parcelle.Item(t).eimponibile_suddiviso(y - 1)
                End If
            Next
            If Lavoro.parcelle.Item(t).eimponibile_suddiviso(14) > 0 Or frmReorder.CheckBox1.Checked = False Then
                frmReorder.c1f.Item(t - 1, 14) = Lavoro.parcelle.Item(t).eimponibile_suddiviso(14)
            End If
        Next
        ' Column 15 holds each row's total of columns 2 to 14; for example, 100 and 50 in two
        ' phases give 150.
        For u = 1 To Lavoro.parcelle.Count - 1
            Dim somma As Decimal = 0
            For t = 2 To 14
                somma = somma + frmReorder.c1f.Item(u, t)
            Next
            frmReorder.c1f.Item(u, 15) = somma
        Next
        ' Column totals go into the header row, and a column whose total is zero is hidden instead
        ' of labelled.
        For t = 2 To 15
            Dim somma As Decimal = 0
            For u = 1 To Lavoro.parcelle.Count - 1
                somma = somma + frmReorder.c1f.Item(u, t)
            Next
            If somma = 0 Then
                frmReorder.c1f.Cols(t).Visible = False
            Else
                frmReorder.c1f.Item(0, t) = Format(somma, "#,##0.00")
            End If
        Next
        frmReorder.c1f.Item(0, 0) = "PRESTAZIONI \ FASI"
        ' Each caption is placed in front of the header's current value, so the totals written
        ' above end up below the caption. Column 1 received no total, so only its caption shows.
        frmReorder.c1f.Item(0, 1) = "Importo" & vbCrLf & "opere" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 1)
        frmReorder.c1f.Item(0, 2) = "Premesse" & vbCrLf & "fattibilità" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 2)
        frmReorder.c1f.Item(0, 3) = "Stime" & vbCrLf & "valutazioni" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 3)
        frmReorder.c1f.Item(0, 4) = "Rilievi, studi" & vbCrLf & "analisi" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 4)
        frmReorder.c1f.Item(0, 5) = "Consulenze" & vbCrLf & "curatele" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 5)
        frmReorder.c1f.Item(0, 6) = "Piani" & vbCrLf & "economici" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 6)
        frmReorder.c1f.Item(0, 7) = "Progetto" & vbCrLf & "preliminare" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 7)
        frmReorder.c1f.Item(0, 8) = "Progetto" & vbCrLf & "definitivo" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 8)
        frmReorder.c1f.Item(0, 9) = "Progetto" & vbCrLf & "esecutivo" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 9)
        frmReorder.c1f.Item(0, 10) = "Pianificazione" & vbCrLf & "programmazione" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 10)
        frmReorder.c1f.Item(0, 11) = "Esecuzione" & vbCrLf & "lavori" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 11)
        frmReorder.c1f.Item(0, 12) = "Monitoraggi" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 12)
        frmReorder.c1f.Item(0, 13) = "Verifiche" & vbCrLf & "collaudi" & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 13)
        frmReorder.c1f.Item(0, 14) = "Spese" & vbCrLf & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 14)
        frmReorder.c1f.Item(0, 15) = "Totale" & vbCrLf & vbCrLf & vbCrLf & frmReorder.c1f.Item(0, 15)
    End Sub

    ''' <summary>
    ''' Rebuilds Lavoro.parcelle in the grid's current row order, which can differ because column 0
    ''' allows sorting. num_righe is read before any macro runs, so the removal loop runs once per
    ''' data row; for example, 4 grid rows give 3 removals of item 2.
    ''' </summary>
    Sub Riordina_tabella()
        Dim num_righe = frmReorder.c1f.Rows.Count
        Dim tato As Integer
        For t = 1 To frmReorder.c1f.Rows.Count - 1 Step 1
            If frmReorder.c1f.Item(t, 0) <> "Totale" Then
                ' Maps the label back to its item: prefix "03" gives 4, which undoes the t-1
                ' offset used in disegna_tabella. A label without a numeric two-character prefix
                ' makes CInt throw.
                tato = CInt(Left(CStr(frmReorder.c1f.Item(t, 0)), 2)) + 1
                Esegui_macro(".copia parcella " & tato & " muta")
            End If
        Next
        For t = 2 To num_righe
            Esegui_macro(".togli parcella 2")
        Next
        Esegui_macro(".mostra tutto")
    End Sub

    ''' <summary>
    ''' Clears and refills the Items of any object passed in with a fixed list of categories. The
    ''' call is late-bound, so the mixed-case member names still resolve, and an object without
    ''' Items fails at run time.
    ''' </summary>
    Sub Carica_oggetto_parcelle(dove As Object)
        dove.Items.Clear()
        dove.Items.add("OPERE EDILI E COMPLEMENTARI")
        dove.Items.add("STRUTTURE")
        dove.Items.add("STRUTTURE SPECIALI")
        dove.Items.add("IMPIANTI IDROSANITARI")
        dove.Items.add("IMPIANTI MECCANICI")
        dove.Items.add("IMPIANTI TERMICI")
        dove.Items.add("IMPIANTI IDROTERMOSANITARI")
        dove.Items.add("IMPIANTI ELETTRICI")
        dove.Items.add("IMPIANTI ELETTROTECNICI")
        dove.ITEMS.ADD("IMPIANTI ANTIINCENDIO")
        dove.Items.add("MISURA E CONTABILITA' DEI LAVORI")
        dove.ITEMS.ADD("OPERE DI URBANIZZAZIONE")
        dove.ITEMS.ADD("PREVENZIONE INCENDI")
        dove.items.add("PRESTAZIONI URBANISTICHE")
        dove.ITEMS.ADD("SICUREZZA CANTIERE")
        dove.ITEMS.ADD("PRESTAZIONI A VACAZIONE")
        dove.ITEMS.ADD("PRESTAZIONI A DISCREZIONE")
    End Sub

    ''' <summary>
    ''' Appends a new, empty clsParcella to ww, making it the last item of ww.parcelle.
    ''' </summary>
    Sub aggiungi_WW_parcella(ww As clsLavoro)
        Dim p As New clsParcella
        ww.parcelle.Add(p)
    End Sub

End Module
