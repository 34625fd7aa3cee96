' Prints the summary of fees and expenses for a job (clsLavoro) onto a document chosen by the
' "dove" code. It first drops empty parcels and picks the target document. It then sums the
' parcels' taxable amounts and lets Scrivi_intestazione write the heading. Next it writes one row
' per parcel from the second onward, each followed by a bracketed line giving the reference amount
' or percentage and the class, with wording that depends on the parcel type. It ends with a grand
' total. The method reads and updates shared module state: the XML-reading flag, the vertical
' cursor Y_foglio_attuale, the global Lavoro and the tipi_parcelle table.
Imports BELLANIX.modCOMPENSI
Imports BELLANIX.modC1
Imports BELLANIX.modENUM

Partial Module modTExec

    ''' <summary>
    ''' "dove" selects the output target: 1 opens and closes frmTarifa's document around the
    ''' drawing, 2 draws on frmPrint.foglio, 5 uses no document object, and any other value uses
    ''' frmTarifa's document as it is. The running total is written into l.eImponibile, so callers
    ''' read the summary total from there afterwards.
    ''' </summary>
    Public Sub T_Aggiorna_riepilogo(ByVal dove As Integer, ByVal l As clsLavoro)
        Dim doc As Object

        ' Nothing is drawn or summed while data is being loaded from XML, so l.eImponibile keeps
        ' whatever value it had before.
        If sto_leggendo_in_XML = True Then Exit Sub

        ' Empty parcels are removed first, so the counts and indices used below refer only to the
        ' parcels that remain.
        Elimina_parcelle_vuote(l)

        ' With dove = 5, doc stays Nothing, which is why the page-number read further down is
        ' guarded by the same test.
        If dove <> 5 Then
            doc = frmTarifa.c1p.Document
            Select Case dove
                Case 1
                    ' OpenDoc is paired with the CloseDoc call at the end of the method, which is
                    ' made only for the same dove = 1.
                    OpenDoc(dove, False)
                Case 2
                    ' For the print form the sheet object replaces the frmTarifa document, so the
                    ' page number below comes from the print sheet.
                    doc = frmPrint.foglio
            End Select

        End If

        Dim i As Integer

        ' This first sum includes parcel 1 and exists for Scrivi_intestazione, which receives l
        ' before the total is recomputed further down.
        l.eImponibile = 0

        ' The second parcel sets the job's main class and category, but only when it has one;
        ' otherwise the previous main class is left as it is.
        If Lavoro.parcelle.Count > 1 Then
            If Lavoro.parcelle.Item(2).classe_categoria IsNot Nothing Then
                Lavoro.Classe_categoria_principale = Lavoro.parcelle.Item(2).classe_categoria
                Lavoro.Descrizione_Classe_categoria_principale = Lavoro.parcelle.Item(2).descrizione_classe_categoria
            End If
        End If

        ' The loop bound comes from the global Lavoro while the items are read from l, so both are
        ' expected to refer to the same parcel list.
        For i = 1 To Lavoro.parcelle.Count
            l.eImponibile = l.eImponibile + l.parcelle.Item(i).eimponibile
        Next

        ' When the subject argument of the active parcel is inserted, the page and Y position
        ' where the heading starts are stored on that argument before the heading is drawn.
        With l.parcelle.Item(l.parcella_attiva).argomenti("OPE_OGGETTO")
            If .inserito Then
                ' A page number is only available when a document object exists, that is, for any
                ' dove other than 5.
                If dove <> 5 Then
                    .minP = doc.CurrentPage.PageNo
                End If
                .minY = Y_foglio_attuale
                Scrivi_intestazione(dove, l)
            End If
        End With


        ' The "RIEPILOGO" heading and the 50-unit gap appear only when the job has at least two
        ' parcels; with one parcel the loop below draws nothing.
        If Lavoro.parcelle.Count > 1 Then
            Y_foglio_attuale = Y_foglio_attuale + 50
            DrawRow(True, 0, dove, vbCrLf & "RIEPILOGO DEGLI ONORARI E SPESE:" & vbCrLf & vbCrLf, "", False)
        End If

        ' The total is rebuilt from index 2, so parcel 1 is neither listed nor counted in the
        ' printed total. For example, parcels of 100, 300 and 200 give a printed total of 500, not
        ' 600.
        l.eImponibile = 0
        For i = 2 To Lavoro.parcelle.Count
            l.eImponibile = l.eImponibile + Lavoro.parcelle.Item(i).eimponibile
            ' Each summary row gets a green handle at the current Y position, tied to the parcel
            ' index i.
            DrawHandleGreen(dove, 10, mmY(Y_foglio_attuale), Lavoro, i, "OPE_PUBBLICO")

            ' The user's subject text is used as the row label only when the first argument is
            ' inserted and the text is not empty. Otherwise the parcel's own description is used.
            If l.parcelle.Item(i).argomenti(1).inserito And l.parcelle.Item(i).Oggetto <> "" Then
                If l.parcelle.Item(i).eimponibile > 0 Then

                    ' The amount column is left blank when the parcel's amount is zero or
                    ' negative, and duplicated parcels get a " (duplicata)" suffix. For example, a
                    ' duplicate worth 1234.5 prints "... (duplicata)" and "1,234.50".
                    If l.parcelle.Item(i).duplicata Then
                        DrawRow(False, 1, dove, l.parcelle.Item(i).Oggetto & " (duplicata)", Format(l.parcelle.Item(i).eimponibile, "#,##0.00"), False)
                    Else
                        DrawRow(False, 1, dove, l.parcelle.Item(i).Oggetto, Format(l.parcelle.Item(i).eimponibile, "#,##0.00"), False)
                    End If
                Else
                    If l.parcelle.Item(i).duplicata Then
                        DrawRow(False, 1, dove, l.parcelle.Item(i).Oggetto & " (duplicata)", "", False)
                    Else
                        DrawRow(False, 1, dove, l.parcelle.Item(i).Oggetto, "", False)
                    End If
                End If

            Else
                If l.parcelle.Item(i).eimponibile > 0 Then
                    DrawRow(False, 1, dove, l.parcelle.Item(i).descrizione, Format(l.parcelle.Item(i).eimponibile, "#,##0.00"), False)
                Else
                    DrawRow(False, 1, dove, l.parcelle.Item(i).descrizione, "", False)
                End If
            End If

            ' A second, bracketed row describes the base the fee was computed on. Types that match
            ' no Case, or whose type is disabled in tipi_parcelle, get no second row.
            Select Case Lavoro.parcelle.Item(i).tipo
                Case "PROGETTO", "OPE_PROGETTO"

                    ' The gate checks the OPE_PUBBLICO entry even though the case matches project
                    ' parcels.
                    If tipi_parcelle.Item("OPE_PUBBLICO").abilitata Then

                        ' Either an amount of works or a linked percentage counts as a value, but
                        ' only when the amount argument for this type has been inserted.
                        If (Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Or Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0) _
                        And Lavoro.parcelle.Item(i).argomenti("PRO_IMPORTO_DELLE_OPERE").inserito _
                        Then

                            ' The class shown is the first five characters of the description,
                            ' trimmed. For example, "IA.01 Impianti" gives "IA.01".
                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                            And Lavoro.parcelle.Item(i).argomenti("PRO_CLASSE_E_CATEGORIA").inserito Then

                                ' A linked percentage takes priority over any euro amount.
                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then

                                    ' Only percentages from 80 up to (but not including) 90 use
                                    ' the elided article "sull'", and all others use "sul". For
                                    ' example, 85 prints "(sull'" followed by euro(85), and 75
                                    ' prints "(sul " followed by euro(75).
                                    If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato >= 80 And Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato < 90 Then
                                        DrawRow(False, 1, dove, "(sull'" & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% del valore complessivo dell'opera, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% del valore complessivo dell'opera, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    End If
                                Else
                                    ' A partial amount of zero means none was set, so the full
                                    ' amount of works is shown instead.
                                    If Lavoro.parcelle.Item(i).eImporto_parziale = 0 Then
                                        DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_parziale, "#,##0.00") & ", classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    End If
                                End If

                            Else
                                ' Without a class the same percentage or amount wording is used,
                                ' ending in "classe non specificata". The partial amount is not
                                ' consulted on this path.
                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then

                                    If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato >= 80 And Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato < 90 Then
                                        DrawRow(False, 1, dove, "(sull'" & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% del valore complessivo dell'opera, classe non specificata)", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% del valore complessivo dell'opera, classe non specificata)", "", False)
                                    End If
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe non specificata)", "", False)
                                End If
                            End If


                        Else
                            ' This fallback checks argument 5 by position, not the named class
                            ' argument used above.
                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                             And Lavoro.parcelle.Item(i).argomenti(5).inserito Then
                                DrawRow(False, 1, dove, "(valore dell'opera non specificato, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                            Else
                                DrawRow(False, 1, dove, "(valore e classe dell'opera non specificati)", "", False)
                            End If
                        End If

                    End If

                ' Same structure as the project case, but it is gated on OPE_PRIVATI and uses the
                ' PRI_ arguments with "importo" in place of "valore".
                Case "PRIVATI", "OPE_PRIVATI"

                    If tipi_parcelle.Item("OPE_PRIVATI").abilitata Then

                        If (Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Or Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0) _
                        And Lavoro.parcelle.Item(i).argomenti("PRI_IMPORTO_DELLE_OPERE").inserito _
                        Then

                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                           And Lavoro.parcelle.Item(i).argomenti("PRI_CLASSE_E_CATEGORIA").inserito Then

                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then

                                    If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato >= 80 And Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato < 90 Then
                                        DrawRow(False, 1, dove, "(sull'" & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    End If
                                Else

                                    If Lavoro.parcelle.Item(i).eImporto_parziale = 0 Then
                                        DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_parziale, "#,##0.00") & ", classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                    End If
                                End If

                            Else
                                ' The 80-to-89 "sull'" rule applies here too, and only the full
                                ' amount of works is shown when there is no percentage.
                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then

                                    If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato >= 80 And Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato < 90 Then
                                        DrawRow(False, 1, dove, "(sull'" & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe non specificata)", "", False)
                                    Else
                                        DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe non specificata)", "", False)
                                    End If
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe non specificata)", "", False)
                                End If
                            End If


                        Else
                            ' As in the project branch, argument 5 is checked by position.
                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                             And Lavoro.parcelle.Item(i).argomenti(5).inserito Then
                                DrawRow(False, 1, dove, "(importo delle opere non specificato, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                            Else
                                DrawRow(False, 1, dove, "(importo e classe delle opere non specificati)", "", False)
                            End If
                        End If

                    End If


                ' For measurement parcels, a positive amount of works is required even when a
                ' percentage is linked, and no class is printed.
                Case "MISURA", "OPE_MISURA"

                    If tipi_parcelle.Item("OPE_MISURA").abilitata Then

                        If Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 _
                            And Lavoro.parcelle.Item(i).argomenti("MIS_IMPORTO_DELLE_OPERE").inserito Then

                            ' Here every percentage uses "sul", with no elided form.
                            If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then
                                DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera)", "", False)
                            Else
                                DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ")", "", False)
                            End If
                        Else
                            DrawRow(False, 1, dove, "(importo delle opere non specificato)", "", False)
                        End If
                    End If

                ' Expert-witness parcels show only the amount of works or a "not specified" note,
                ' with no argument or class checks.
                Case "CTU", "OPE_CTU"

                    If tipi_parcelle.Item("OPE_CTU").abilitata Then

                        If Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Then
                            DrawRow(False, 1, dove, "(importo delle opere € " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ")", "", False)
                        Else
                            DrawRow(False, 1, dove, "(importo delle opere non specificato)", "", False)
                        End If

                    End If

                ' The value is considered specified when the amount of works is positive. If the
                ' partial-amount argument is inserted, the partial amount is printed instead, even
                ' if it is zero.
                Case "GIUDIZIALI", "OPE_GIUDIZIALI"

                    If tipi_parcelle.Item("OPE_GIUDIZIALI").abilitata Then
                        If Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Then
                            If Lavoro.parcelle.Item(i).argomenti("GIU_IMPORTO_PARZIALE").inserito Then
                                DrawRow(False, 1, dove, "(valore di riferimento € " & Format(Lavoro.parcelle.Item(i).eImporto_parziale, "#,##0.00") & ")", "", False)
                            Else
                                DrawRow(False, 1, dove, "(valore di riferimento € " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ")", "", False)
                            End If

                        Else
                            DrawRow(False, 1, dove, "(valore di riferimento non specificato)", "", False)
                        End If
                    End If

                ' Tender parcels follow the same rule as the judicial ones, but use the GAR_
                ' partial-amount argument.
                Case "GARA", "OPE_GARA"
                    If tipi_parcelle.Item("OPE_GARA").abilitata Then
                        If Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Then

                            If Lavoro.parcelle.Item(i).argomenti("GAR_IMPORTO_PARZIALE").inserito Then
                                DrawRow(False, 1, dove, "(valore di riferimento € " & Format(Lavoro.parcelle.Item(i).eImporto_parziale, "#,##0.00") & ")", "", False)
                            Else
                                DrawRow(False, 1, dove, "(valore di riferimento € " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ")", "", False)
                            End If
                        Else
                            DrawRow(False, 1, dove, "(valore di riferimento non specificato)", "", False)

                        End If
                    End If

                ' Safety parcels mirror the project case with the SIC_ arguments, but every
                ' percentage uses "sul" and the partial amount is never shown.
                Case "494", "OPE_494"

                    If tipi_parcelle.Item("OPE_494").abilitata Then

                        ' The class check in the fallback below uses the named SIC_ argument
                        ' rather than position 5.
                        If (Lavoro.parcelle.Item(i).eImporto_delle_opere > 0 Or Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0) _
                            And Lavoro.parcelle.Item(i).argomenti("SIC_IMPORTO_DELLE_OPERE").inserito Then

                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                              And Lavoro.parcelle.Item(i).argomenti("SIC_CLASSE_E_CATEGORIA").inserito Then

                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then
                                    DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                                End If

                            Else
                                If Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato > 0 Then
                                    DrawRow(False, 1, dove, "(sul " & euro(Lavoro.parcelle.Item(i).Percentuale_Importo_Linkato) & "% dell'importo complessivo dell'opera, classe non specificata)", "", False)
                                Else
                                    DrawRow(False, 1, dove, "(€ " & Format(Lavoro.parcelle.Item(i).eImporto_delle_opere, "#,##0.00") & ", classe non specificata)", "", False)
                                End If

                            End If


                        Else
                            If Lavoro.parcelle.Item(i).Descrizione_classe_categoria <> "" _
                          And Lavoro.parcelle.Item(i).argomenti("SIC_CLASSE_E_CATEGORIA").inserito Then
                                DrawRow(False, 1, dove, "(importo delle opere non specificato, classe " & Trim(Left(Lavoro.parcelle.Item(i).Descrizione_classe_categoria, 5)) & ")", "", False)
                            Else
                                DrawRow(False, 1, dove, "(importo e classe delle opere non specificati)", "", False)
                            End If
                        End If

                    End If

            End Select


        Next


        ' The total row is the only one drawn with True as the last argument, and it is skipped
        ' entirely when the sum is zero, for example when only one parcel exists.
        If l.eImponibile > 0 Then
            DrawRow(False, 1, dove, "Totale", Format(l.eImponibile, "#,##0.00"), True)
        End If

        ' Only the dove = 1 target was opened by this method, so it is the only one closed here.
        If dove = 1 Then
            CloseDoc(dove)
        End If

    End Sub


End Module
