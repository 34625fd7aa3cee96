' Turns a semicolon-separated text of percentages into the percentage fields of a giudiziali
' record, in an eight-field or a ten-field layout, and fills a list control with the numbered
' entries of Z1_gara.
Partial Module modDorberel

    Public Sub carica_percentuali_prestazioni(i As Integer, ByRef pg As giudiziali, d As String)

        Dim p(0 To 8) As String
        Dim k As Integer


        ' Split replaces the declared array, so d must hold at least eight fields. Empty fields
        ' become "0" so CDbl gets a number: "10;;5" gives perc_strutture 0.
        p = (d).Split(";")
        For k = 0 To 7
            If p(k) = "" Then
                p(k) = "0"
            End If
        Next

        pg.perc_edilizia = CDbl(p(0))
        pg.perc_strutture = CDbl(p(1))
        pg.perc_impianti = CDbl(p(2))
        pg.perc_viabilità = CDbl(p(3))
        pg.perc_idraulica = CDbl(p(4))
        pg.perc_tlc = CDbl(p(5))
        pg.perc_paesaggio = CDbl(p(6))
        pg.perc_territorio = CDbl(p(7))

    End Sub
    Public Sub carica_percentuali_Z2_GARA(i As Integer, ByRef pg As giudiziali, d As String)

        Dim p(0 To 10) As String
        Dim k As Integer


        ' Needs ten fields. Structures and plants take two fields each, so viabilità sits at index
        ' 5 here, not 3.
        p = (d).Split(";")
        For k = 0 To 9
            If p(k) = "" Then
                p(k) = "0"
            End If
        Next

        pg.perc_edilizia = CDbl(p(0))

        pg.perc_strutture_0103 = CDbl(p(1))

        pg.perc_strutture = CDbl(p(2))
        pg.perc_impianti_A = CDbl(p(3))
        pg.perc_impianti_B = CDbl(p(4))
        pg.perc_viabilità = CDbl(p(5))
        pg.perc_idraulica = CDbl(p(6))
        pg.perc_tlc = CDbl(p(7))
        pg.perc_paesaggio = CDbl(p(8))
        pg.perc_territorio = CDbl(p(9))

    End Sub
    Public Sub carica_Z1_Opere_gara_in_combo(dove As Object)

        Dim v_d As String
        Dim i As Integer

        With dove
            .Items.Clear()

            ' Z1_gara is read from index 1. Entry 7 shows as "007: " plus its identificazione.
            For i = 1 To Z1_gara.Count
                v_d = Format(i, "000") & ": " & Z1_gara(i).identificazione
                .Items.Add(v_d)
            Next
        End With

    End Sub
End Module
