Partial Module modDorberel

    ''' <summary>
    ''' Fills the service table in three passes over the same rows: code, then description, then
    ''' rates. Row 1 of each pass is the same service as row 1 of the others, and so on up to row
    ''' 129. Categories are filled between the first and second passes.
    ''' </summary>
    Public Sub carica_Z2_Prestazioni_gara()
        ' The same Integer is the row cursor for the code pass, the category loops, the
        ' description pass and the rate pass. Nothing here checks that a pass ends on row 129. A
        ' row added to or dropped from one pass alone raises no error, unless it pushes an index
        ' past the array's upper bound. The only sign is a row whose code, description and rates
        ' no longer describe the same service.
        Dim i As Integer

        ' Rows start at 1, so this routine never writes index 0. Z2_gara must accept indices up to
        ' 129. Adding or removing a row in one pass without doing the same in the other two shifts
        ' every later row out of line.
        i = 1

        'Qa.0 Piano di Governo del Territorio
        Z2_gara(i).sigla = "Qa.0.01"
        ' Every code assignment is followed by i = i + 1, so between statements i names the next
        ' free row, not the row just filled. Dropping an increment makes the next code overwrite
        ' this one, and doubling one leaves a row with no code. Either way, every later code moves
        ' one row away from its description and rates.
        i = i + 1
        ' A repeated code is one service split into bands, with one row per band and each row
        ' having its own description and rates. Qa.0.01 takes rows 1 to 3.
        Z2_gara(i).sigla = "Qa.0.01"
        ' Rate rows 1 to 3 for these three Qa.0.01 bands carry only the tenth column, falling
        ' 0,0050, 0,0030, 0,0010. Each band is 0,0020 below the one before it.
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.01"
        i = i + 1
        ' Qa.0.02 takes rows 4 to 6.
        Z2_gara(i).sigla = "Qa.0.02"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.02"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.02"
        i = i + 1
        ' Qa.0.03, Qa.0.04 and Qa.0.05 are single rows 7, 8 and 9.
        Z2_gara(i).sigla = "Qa.0.03"
        i = i + 1
        ' Qa.0.04 is row 8, paired with description row 8 and rate row 8. That rate row is the
        ' only one in rows 1 to 15 whose tenth column is zero. Its single rate, 0,0300, sits in
        ' the ninth column.
        Z2_gara(i).sigla = "Qa.0.04"
        i = i + 1
        ' Qa.0.05 is row 9. Its rate row holds 0,0030 in both the ninth and tenth columns, the
        ' same split as row 7, which has 0,0050 in both.
        Z2_gara(i).sigla = "Qa.0.05"
        i = i + 1
        ' Qa.0.06 takes rows 10 to 12.
        Z2_gara(i).sigla = "Qa.0.06"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.06"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.06"
        i = i + 1
        ' Qa.0.07 takes rows 13 to 15, so the Qa.0 group covers rows 1 to 15.
        Z2_gara(i).sigla = "Qa.0.07"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.07"
        i = i + 1
        Z2_gara(i).sigla = "Qa.0.07"
        i = i + 1
        'Qa.I

        Z2_gara(i).sigla = "QaI.01"
        i = i + 1

        ' QaI covers rows 16 to 18, QaII rows 19 to 21, QaIII rows 22 to 24, and QaIV row 25.
        Z2_gara(i).sigla = "QaI.02"
        i = i + 1

        ' QaI.03 is row 18, the last row that the For i = 16 To 18 loop gives category a.I.
        ' Categories are assigned by index range, not by reading the code, so moving this row also
        ' means changing that loop's bounds.
        Z2_gara(i).sigla = "QaI.03"
        i = i + 1
        'Qa.II
        Z2_gara(i).sigla = "QaII.01"
        i = i + 1

        Z2_gara(i).sigla = "QaII.02"
        i = i + 1

        Z2_gara(i).sigla = "QaII.03"
        i = i + 1
        'Qa.III
        Z2_gara(i).sigla = "QaIII.01"
        i = i + 1

        Z2_gara(i).sigla = "QaIII.02"
        i = i + 1

        Z2_gara(i).sigla = "QaIII.03"
        i = i + 1

        ' QaIV.01 is the only row of its group, row 25. Its category loop is a single iteration,
        ' and rate row 25 holds 0,0050 and 0,0015 in the last two columns.
        Z2_gara(i).sigla = "QaIV.01"
        i = i + 1
        'Qb.I
        Z2_gara(i).sigla = "QbI.01"
        i = i + 1

        Z2_gara(i).sigla = "QbI.02"
        i = i + 1

        Z2_gara(i).sigla = "QbI.03"
        i = i + 1

        Z2_gara(i).sigla = "QbI.04"
        i = i + 1

        Z2_gara(i).sigla = "QbI.05"
        i = i + 1

        Z2_gara(i).sigla = "QbI.06"
        i = i + 1

        Z2_gara(i).sigla = "QbI.07"
        i = i + 1

        Z2_gara(i).sigla = "QbI.08"
        i = i + 1

        Z2_gara(i).sigla = "QbI.09"
        i = i + 1

        ' QbI.10 fills row 35. The ten single-row codes QbI.01 to QbI.10 take rows 26 to 35, so
        ' the first QbI.11 band lands on row 36. That is the same index as the base geological
        ' description and the first geological rate row.
        Z2_gara(i).sigla = "QbI.10"
        i = i + 1

        ' QbI starts at row 26. QbI.11 is repeated six times, rows 36 to 41, one row per amount
        ' band of the geological report.
        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        Z2_gara(i).sigla = "QbI.11"
        i = i + 1

        ' QbI.12 is row 42, the first row after the six QbI.11 bands. Its rate row is a flat
        ' 0,0200 in columns one to nine.
        Z2_gara(i).sigla = "QbI.12"
        i = i + 1

        Z2_gara(i).sigla = "QbI.13"
        i = i + 1

        Z2_gara(i).sigla = "QbI.14"
        i = i + 1

        Z2_gara(i).sigla = "QbI.15"
        i = i + 1

        Z2_gara(i).sigla = "QbI.16"
        i = i + 1

        ' QbI.17 takes rows 47 to 49.
        Z2_gara(i).sigla = "QbI.17"
        i = i + 1

        Z2_gara(i).sigla = "QbI.17"
        i = i + 1

        Z2_gara(i).sigla = "QbI.17"
        i = i + 1

        ' QbI.18 takes rows 50 to 52. QbI.19 and QbI.20 follow as rows 53 and 54.
        Z2_gara(i).sigla = "QbI.18"
        i = i + 1

        Z2_gara(i).sigla = "QbI.18"
        i = i + 1

        Z2_gara(i).sigla = "QbI.18"
        i = i + 1

        Z2_gara(i).sigla = "QbI.19"
        i = i + 1

        ' QbI.20 closes the group at row 54. The rows add up as ten single codes, six QbI.11
        ' bands, five single codes QbI.12 to QbI.16, three QbI.17 bands, three QbI.18 bands and
        ' two more single codes. That gives 10 + 6 + 5 + 3 + 3 + 2 = 29 rows, the length of the
        ' For i = 26 To 54 category loop.
        Z2_gara(i).sigla = "QbI.20"
        i = i + 1
        'Qb.II
        Z2_gara(i).sigla = "QbII.01"
        ' QbII starts at row 55.
        i = i + 1

        Z2_gara(i).sigla = "QbII.02"
        i = i + 1

        Z2_gara(i).sigla = "QbII.03"
        i = i + 1

        Z2_gara(i).sigla = "QbII.04"
        i = i + 1

        Z2_gara(i).sigla = "QbII.05"
        i = i + 1

        Z2_gara(i).sigla = "QbII.06"
        i = i + 1

        Z2_gara(i).sigla = "QbII.07"
        i = i + 1

        Z2_gara(i).sigla = "QbII.08"
        i = i + 1

        Z2_gara(i).sigla = "QbII.09"
        i = i + 1

        Z2_gara(i).sigla = "QbII.10"
        i = i + 1

        Z2_gara(i).sigla = "QbII.11"
        i = i + 1

        ' QbII.12 is row 66. QbII.01 to QbII.12 are the single rows 55 to 66, so the banded
        ' QbII.13 begins at row 67.
        Z2_gara(i).sigla = "QbII.12"
        i = i + 1

        ' QbII.13 takes rows 67 to 72, with the same six-band layout as QbI.11.
        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        Z2_gara(i).sigla = "QbII.13"
        i = i + 1

        ' QbII.14 is row 73, the first of rows 73 to 75, which hold rates only in the second and
        ' third columns.
        Z2_gara(i).sigla = "QbII.14"
        i = i + 1

        Z2_gara(i).sigla = "QbII.15"
        i = i + 1

        Z2_gara(i).sigla = "QbII.16"
        i = i + 1

        Z2_gara(i).sigla = "QbII.17"
        i = i + 1

        Z2_gara(i).sigla = "QbII.18"
        i = i + 1

        Z2_gara(i).sigla = "QbII.19"
        i = i + 1

        Z2_gara(i).sigla = "QbII.20"
        i = i + 1

        Z2_gara(i).sigla = "QbII.21"
        i = i + 1

        Z2_gara(i).sigla = "QbII.22"
        i = i + 1

        ' QbII.23 is row 82. QbII.14 to QbII.23 are ten single rows, 73 to 82, placed before the
        ' three-band QbII.24.
        Z2_gara(i).sigla = "QbII.23"
        i = i + 1

        ' QbII.24 takes rows 83 to 85.
        Z2_gara(i).sigla = "QbII.24"
        i = i + 1

        Z2_gara(i).sigla = "QbII.24"
        i = i + 1

        Z2_gara(i).sigla = "QbII.24"
        i = i + 1

        ' QbII.25 takes rows 86 to 88. QbII.26 and QbII.27 are rows 89 and 90.
        Z2_gara(i).sigla = "QbII.25"
        i = i + 1

        Z2_gara(i).sigla = "QbII.25"
        i = i + 1

        Z2_gara(i).sigla = "QbII.25"
        i = i + 1

        Z2_gara(i).sigla = "QbII.26"
        i = i + 1

        ' QbII.27 ends the group at row 90. The group counts 12 single rows, six QbII.13 bands,
        ' ten single rows, three QbII.24 bands, three QbII.25 bands and two single rows. That is
        ' 12 + 6 + 10 + 3 + 3 + 2 = 36, matching the For i = 55 To 90 loop.
        Z2_gara(i).sigla = "QbII.27"
        i = i + 1
        'Qb.III
        Z2_gara(i).sigla = "QbIII.01"
        i = i + 1

        ' QbIII covers rows 91 to 101.
        Z2_gara(i).sigla = "QbIII.02"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.03"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.04"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.05"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.06"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.07"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.08"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.09"
        i = i + 1

        Z2_gara(i).sigla = "QbIII.10"
        i = i + 1

        ' QbIII.11 is row 101. The QbIII group repeats no code, so its eleven codes map one to one
        ' onto rows 91 to 101.
        Z2_gara(i).sigla = "QbIII.11"
        i = i + 1
        'Qc.I
        Z2_gara(i).sigla = "QcI.01"
        i = i + 1

        ' QcI starts at row 102.
        Z2_gara(i).sigla = "QcI.02"
        i = i + 1

        Z2_gara(i).sigla = "QcI.03"
        i = i + 1

        Z2_gara(i).sigla = "QcI.04"
        i = i + 1

        ' QcI.05 is a single row, 106. The six rows after it carry QcI.05.01, a different string
        ' from this one. The banded service therefore keeps its own code, descriptions and rates
        ' apart from this row.
        Z2_gara(i).sigla = "QcI.05"
        i = i + 1

        ' QcI.05.01 takes rows 107 to 112, one row per band.
        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        Z2_gara(i).sigla = "QcI.05.01"
        i = i + 1

        ' QcI.06 is row 113, right after the sixth QcI.05.01 band at row 112.
        Z2_gara(i).sigla = "QcI.06"
        i = i + 1

        Z2_gara(i).sigla = "QcI.07"
        i = i + 1

        Z2_gara(i).sigla = "QcI.08"
        i = i + 1

        ' QcI.09 takes rows 116 and 117, and QcI.10 takes rows 118 and 119.
        Z2_gara(i).sigla = "QcI.09"
        i = i + 1

        Z2_gara(i).sigla = "QcI.09"
        i = i + 1

        Z2_gara(i).sigla = "QcI.10"
        i = i + 1

        Z2_gara(i).sigla = "QcI.10"
        i = i + 1

        ' QcI.11 is row 120. Rows 116 to 119 just before it hold the two-row QcI.09 and QcI.10
        ' pairs.
        Z2_gara(i).sigla = "QcI.11"
        i = i + 1

        Z2_gara(i).sigla = "QcI.12"
        i = i + 1

        ' QcI.13 closes the group at row 122. The count is five single codes, six QcI.05.01 bands,
        ' three single codes, two QcI.09 rows, two QcI.10 rows and three single codes. That is 5 +
        ' 6 + 3 + 2 + 2 + 3 = 21, the length of the For i = 102 To 122 loop.
        Z2_gara(i).sigla = "QcI.13"
        i = i + 1
        'Qd.I
        Z2_gara(i).sigla = "QdI.01"
        i = i + 1

        ' QdI covers rows 123 to 127.
        Z2_gara(i).sigla = "QdI.02"
        i = i + 1

        Z2_gara(i).sigla = "QdI.03"
        i = i + 1

        Z2_gara(i).sigla = "QdI.04"
        i = i + 1

        ' QdI.05 is row 127. QdI.01 to QdI.05 are five single rows, 123 to 127, which is exactly
        ' the range of the d.I category loop.
        Z2_gara(i).sigla = "QdI.05"
        i = i + 1
        'Qe.I
        Z2_gara(i).sigla = "QeI.01"
        ' After this increment i is 129, the row that receives the final code.
        i = i + 1

        ' This is the last row, 129, and there is no increment after it. The loops below reuse i
        ' and overwrite it.
        Z2_gara(i).sigla = "QeI.02"

        'categoria .0
        For i = 1 To 15
            ' The category loops assign by index range, not by reading each row's code. Their
            ' lengths are 15, 3, 3, 3, 1, 29, 36, 11, 21, 5 and 2, which sum to 129. Together they
            ' cover each row written by the code pass exactly once.
            Z2_gara(i).categoria = "a.0) PIANIFICAZIONE E PROGRAMMAZIONE L.17.08.42 n 1150"
        Next

        'categoria I
        For i = 16 To 18
            ' Each loop starts one past the end of the previous one. A gap between two ranges
            ' would leave those rows' categoria untouched by this routine. An overlap would let
            ' the later loop's text win, because the loops run in order.
            Z2_gara(i).categoria = "a.I) STUDI DI FATTIBILITA’"
        Next
        'Categoria II
        For i = 19 To 21
            Z2_gara(i).categoria = "a.II) STIME E VALUTAZIONI"
        Next
        'Categoria III
        For i = 22 To 24
            Z2_gara(i).categoria = "a.III) RILIEVI STUDI ED ANALISI"
        Next
        'Categoria IV
        For i = 25 To 25
            ' For i = 25 To 25 runs its body exactly once, for the one QaIV row.
            Z2_gara(i).categoria = "a.IV) PIANI ECONOMICI"
        Next
        'Categoria b.I
        For i = 26 To 54
            ' Rows 26 to 54 are the 29 QbI rows, including all six QbI.11 bands and the QbI.17 and
            ' QbI.18 bands. Each band row of a service gets the same category as its base row.
            Z2_gara(i).categoria = "b.I) PROGETTAZIONE PRELIMINARE"
        Next
        'catgeoria b.II
        For i = 55 To 90
            ' Rows 55 to 90 are the 36 QbII rows, from QbII.01 through QbII.27.
            Z2_gara(i).categoria = "b.II) PROGETTAZIONE DEFINITIVA"
        Next
        'categoria b.III
        For i = 91 To 101
            ' Rows 91 to 101 are the eleven single QbIII rows.
            Z2_gara(i).categoria = "b.III) PROGETTAZIONE ESECUTIVA"
        Next
        'categoria c.I
        For i = 102 To 122
            ' Rows 102 to 122 are the 21 QcI rows. They include QcI.05.01 at rows 107 to 112,
            ' which takes the c.I category like its neighbours.
            Z2_gara(i).categoria = "c.I) ESECUZIONE DEI LAVORI"
        Next
        For i = 123 To 127
            ' Rows 123 to 127 hold QdI.01 to QdI.05, one row each.
            Z2_gara(i).categoria = "d.I) VERIFICHE E COLLAUDI"
        Next
        'categoria e.I
        For i = 128 To 129
            ' Rows 128 and 129 are QeI.01 and QeI.02, the last rows any category loop reaches.
            Z2_gara(i).categoria = "e.I) MONITORAGGI"
        Next

        ' The reset is required. When the For i = 128 To 129 loop exits, i is 130, so without it
        ' the descriptions would start writing at row 130.
        i = 1
        'QA.0
        Z2_gara(i).descrizione = "Pianificazione urbanistica generale (sino a 15.000 abitanti)"

        ' i now points at row 2. Descriptions are written in the same order as the codes, so each
        ' string lands on the row whose code was set in the first pass.
        i = i + 1
        ' Rows 1 to 3 split the same service into population bands: up to 15.000, 15.000 to
        ' 50.000, and the excess over 50.000.
        Z2_gara(i).descrizione = "Pianificazione urbanistica generale (da 15.000 abitanti a 50.000)"
        i = i + 1
        ' Row 3 is the open top band of Qa.0.01, with no upper limit in its text. Its rate row
        ' holds 0,0010, the lowest of the three bands.
        Z2_gara(i).descrizione = "Pianificazione urbanistica generale (sull’eccedenza dei 50.000 abitanti)"
        i = i + 1

        ' Rows 4 to 6 are the three Qa.0.02 rows. The base text is stored in full on each band
        ' row, with the band wording appended, so a change to the base wording has to be made on
        ' every row that carries it.
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici generali, ambientali e di difesa del suolo"
        i = i + 1
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici generali, ambientali e di difesa del suolo - fino a 15.000 ab"
        i = i + 1
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici generali, ambientali e di difesa del suolo - fino a 15.000 ab"
        i = i + 1

        ' Row 7 is Qa.0.03, a single row with no bands.
        Z2_gara(i).descrizione = "Pianificazione forestale, paesaggistica, naturalistica ed ambientale"
        i = i + 1

        ' Rows 8 and 9 are the single rows Qa.0.04 and Qa.0.05.
        Z2_gara(i).descrizione = "Piani aziendali agronomici, di concimazione, fertilizzazione, reflui e fitoiatrici"
        i = i + 1

        Z2_gara(i).descrizione = "Programmazione economica, territoriale, locale e rurale"
        i = i + 1

        ' Row 10 is the base row of Qa.0.06. Its rates, 0,0260 and 0,0360, are higher than those
        ' of either excess band.
        Z2_gara(i).descrizione = "Piani urbanistici esecutivi, di sviluppo aziendale, di utilizzazione forestale "
        i = i + 1

        ' Rows 11 and 12 are the excess bands of row 10, split at 15.000.000.
        Z2_gara(i).descrizione = "Piani urbanistici esecutivi, di sviluppo aziendale, di utilizzazione forestale (sull’eccedenza, fino a € 15.000.000,00)"
        i = i + 1
        Z2_gara(i).descrizione = "Piani urbanistici esecutivi, di sviluppo aziendale, di utilizzazione forestale (sull’eccedenza oltre € 15.000.000,00 )"
        i = i + 1

        ' Rows 13 to 15 are the Qa.0.07 rows: a base row, an excess band up to 10.000.000 and an
        ' open excess band.
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici esecutivi, ambientali e di difesa del suolo "
        i = i + 1
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici esecutivi, ambientali e di difesa del suolo - sull'eccedenza fino a € 10.000.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicati ai piani urbanistici esecutivi, ambientali e di difesa del suolo - sull'eccedenza"
        i = i + 1

        ' Row 16 starts the QaI group and the a.I category. Rows 16 and 17 differ in scope,
        ' article 14 comma 1 against comma 2, and rate row 17 is exactly twice rate row 16.
        Z2_gara(i).descrizione = "Relazione illustrativa (art. 14, comma 1, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione illustrativa, Elaborati progettuali e tecnico economici (art. 14, comma 2, DPR 207/2010)"
        i = i + 1

        ' Row 18 is QaI.03, the last a.I row.
        Z2_gara(i).descrizione = "Supporto al RUP: accertamenti e verifiche preliminari (art.10, comma 1, lettere a), b), c), DPR 207/2010)"
        i = i + 1

        ' Rows 19 to 21 are QaII.01 to QaII.03, three levels of estimate. Their rates roughly
        ' double from one to the next: 0,0400, 0,0800, 0,1600 in most columns.
        Z2_gara(i).descrizione = "Sintetiche, basate su elementi sintetici e globali, vani, metri cubi, etc. (DPR 327/2001)"
        i = i + 1
        Z2_gara(i).descrizione = "Particolareggiate, complete di criteri di valutazione, relazione motivata, descrizioni, computi e tipi (DPR 327/2001)"
        i = i + 1
        Z2_gara(i).descrizione = "Analitiche, integrate con specifiche e distinte, sullo stato e valore dei singoli componenti (DPR 327/2001)"
        i = i + 1

        ' Rows 22 to 24 are the three QaIII codes, each a single row under category a.III.
        Z2_gara(i).descrizione = "Rilievi, studi e classificazioni agronomiche, colturali, delle biomasse e delle attività produttive (DLGS 152/2006 – All.VI-VII)"
        i = i + 1
        Z2_gara(i).descrizione = "Rilievo botanico e analisi vegetazionali dei popolamenti erbacei ed arborei ed animali (DLGS 152/2006 – All.VI-VII)"
        i = i + 1
        Z2_gara(i).descrizione = "Elaborazioni, analisi e valutazioni con modelli numerici, software dedicati, (incendi boschivi, diffusione inquinanti, idrologia ed idrogeologia, regimazione delle acque, idraulica, colate di fango e di detriti, esondazioni, aree di pericolo, stabilità dei pendii, filtrazioni, reti ecologiche e dinamiche ecologiche) (DLGS 152/2006 – All.VI-VII)"
        i = i + 1

        ' Row 25, QaIV.01, is the only row in the a.IV category.
        Z2_gara(i).descrizione = "Piani economici, aziendali, business plan e di investimento (Reg. CE 1698/2005 e s.m.i)"
        i = i + 1

        ' Row 26 starts QbI and the b.I category.
        Z2_gara(i).descrizione = "Relazioni, planimetrie, elaborati grafici (art.17, comma1, lettere a), b), e), DPR 207/10-art.242, comma 2, lettere a), b), c) d) DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Calcolo sommario spesa, quadro economico di progetto (art.17, comma 1, lettere g), h), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Piano particellare preliminare delle aree o rilievo di massima degli immobili (art.17, comma 1, lettera i), DPR 207/10 – art.242, comma 4, lettera c) DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Piano economico e finanziario di massima (art.17, comma 4, DPR 207/10 - art.164 DLGS 163/06 -art.1, comma 3, all.XXI)"
        i = i + 1

        Z2_gara(i).descrizione = "Capitolato speciale descrittivo e prestazionale, schema di contratto (art.17, comma 3, lettere b), c), DPR 207/10 -art.164, DLGS 163/06 -art.7, Allegato XXI)"
        i = i + 1
        ' Rows 31 to 35 are five separate reports under QbI.06 to QbI.10. Rate row 31 is 0,0300
        ' and rows 32 to 35 are each 0,0150 in the same columns, with the eighth column zero in
        ' all five.
        Z2_gara(i).descrizione = "Relazione geotecnica (art.19, comma 1, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione idrologica (art.19, comma 1, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione idraulica (art.19, comma 1, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione sismica e sulle strutture (art.19, comma 1, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione archeologica (art.19, comma 1, DPR 207/10)"
        i = i + 1

        ' Row 36 is the base geological report, the first of six QbI.11 rows. Its bands follow in
        ' rows 37 to 41, and the rate pass has to fill them in the same order.
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10)"
        i = i + 1

        ' Rows 37 to 40 are excess bands up to 500.000, 1.000.000, 2.500.000 and 10.000.000. Row
        ' 41 is the open band above the last limit. Row 36 is the base row.
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10) - Sull'eccedenza fino a € 500.000"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10) - Sull'eccedenza fino a € 1.000.000"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10) - Sull'eccedenza fino a € 2.500.000"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10) - Sull'eccedenza fino a € 10.000.000"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione geologica (art.19, comma 1, DPR 207/10) - Sull'eccedenza"
        i = i + 1

        ' Row 42 is QbI.12, the first row after the geological bands.
        Z2_gara(i).descrizione = "Progettazione integrale e coordinata -Integrazione delle prestazioni specialistiche (art.90, comma 7, DLGS 163/06)"
        i = i + 1

        Z2_gara(i).descrizione = "Studio di inserimento urbanistico (art.164, DLGS 163/06 -art.1, comma 2, lettera l), all.XXI"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione tecnica sullo stato di consistenza degli immobili da ristrutturare (art.17, comma 3, lettera a), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Prime indicazioni di progettazione antincendio (DM 6/02/1982)"
        i = i + 1

        Z2_gara(i).descrizione = "Prime indicazioni e prescrizioni per la stesura dei Piani di Sicurezza (art.17, comma 1, lettera f) DPR 207/2010)"
        i = i + 1

        ' Row 47 is the QbI.17 base row. Rows 48 and 49 are its excess bands, up to 5.000.000 and
        ' beyond.
        Z2_gara(i).descrizione = "Studi di prefattibilità ambientale (art.17, comma 1, lettera c), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Studi di prefattibilità ambientale (art.17, comma 1, lettera c), DPR 207/2010) - Sull'eccedenza fino a € 5.000.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Studi di prefattibilità ambientale (art.17, comma 1, lettera c), DPR 207/2010) - Sull'eccedenza"
        i = i + 1
        ' Rows 50 to 52 are the QbI.18 base and bands. The same three strings appear again at rows
        ' 86 to 88 under QbII.25. Those rows differ in code and category, so the identical text
        ' does not make them one entry.
        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI)"
        i = i + 1
        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI) - Sull'eccedenza fino a € 20.000.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI) - Sull'eccedenza"
        i = i + 1

        ' Rows 53 and 54 are QbI.19 and QbI.20, the last b.I rows, with flat rates of 0,0100 and
        ' 0,0600.
        Z2_gara(i).descrizione = "Supporto al RUP: supervisione e coordinamento della progettazione preliminare (art.10, comma 1, lettere e), g), o), p), q), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Supporto al RUP: verifica della progettazione preliminare (art.49, DPR 207/2010-art.164, DLGS 163/2006-art.30, allegato XXI)"
        i = i + 1

        ' Row 55 starts QbII and the b.II category. Its rate row holds the largest rates of the
        ' b.II rows, up to 0,2500 in the eighth column.
        Z2_gara(i).descrizione = "Relazioni generale e tecniche, Elaborati grafici, Calcolo delle strutture e degli impianti, eventuali Relazione sulla risoluzione delle interferenze e Relazione sulla gestione materie(art.24, comma 2, lettere a), b), d), f), h) DPR 207/10-art.26, comma 1, lettera i) DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Rilievi dei manufatti (art.243, comma 1, lettere c) DPR 207/10-art.28, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Disciplinare descrittivo e prestazionale (art.24, comma 2, lettera g), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Piano particellare d’esproprio (art.24, comma 2, lettera i)"
        i = i + 1

        Z2_gara(i).descrizione = "Elenco prezzi unitari ed eventuali analisi, Computo metrico estimativo, Quadro economico (art.24, comma 2, lettere l), m), o), DPR 207/10)"
        i = i + 1

        ' Row 60 covers the same subject as row 43 for this stage, under a different article. Its
        ' rate string is identical to rate row 43.
        Z2_gara(i).descrizione = "Studio di inserimento urbanistico (art.24, comma 2, lettera c), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Rilievi planoaltimetrici (art.24, comma 2, lettera c), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Schema di contratto, Capitolato speciale d'appalto (art.24, comma 3, DPR 207/10 - art.164, DLGS 163/06 -art.8, Allegato XXI)"
        i = i + 1
        ' Rows 63 to 66 repeat, for this stage, the geotechnical, hydrological, hydraulic and
        ' seismic reports of rows 31 to 34.
        Z2_gara(i).descrizione = "Relazione geotecnica (art.26, comma 1, DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione idrologica (art.26, comma 1, DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione idraulica (art.26, comma 1, DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione sismica e sulle strutture (art.26, comma 1, DPR 207/10)"
        i = i + 1

        ' Row 67 is the base geological report for this stage and the first of six QbII.13 rows.
        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10)"
        i = i + 1

        ' Rows 68 to 72 repeat the same band limits as rows 37 to 41 for the QbII.13 report.
        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10) - Sull'eccedenza fino a € 500.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10) - Sull'eccedenza fino a € 1.000.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10) - Sull'eccedenza fino a € 2.500.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10) - Sull'eccedenza fino a € 10.000.000,00"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione geologica (art.26, comma 1, DPR 207/10) - Sull'eccedenza"
        i = i + 1

        ' Rows 73 to 75 are QbII.14 to QbII.16, the three rows whose rates appear only in the
        ' second and third columns.
        Z2_gara(i).descrizione = "Analisi storico critica e relazione sulle strutture esistenti (art.26 comma 1, DPR 207/10 – Norme Tecniche per le Costruzioni)"
        i = i + 1

        Z2_gara(i).descrizione = "Relazione sulle indagini dei materiali e delle strutture per edifici esistenti (art.26 comma 1, DPR 207/10) Norme Tecniche per le Costruzioni"
        i = i + 1

        Z2_gara(i).descrizione = "Verifica sismica delle strutture esistenti e individuazione delle carenze strutturali (art.26 comma 1, DPR 207/10 -Norme Tecniche per le Costruzioni)"
        i = i + 1

        Z2_gara(i).descrizione = "Progettazione integrale e coordinata -Integrazione delle prestazioni specialistiche (art.90, comma 7, DLGS 163/2006-(art.3, comma 1, lettera m), DPR 207/10 )"
        i = i + 1
        Z2_gara(i).descrizione = "Elaborati di progettazione antincendio (DM 16/02/1982)"
        i = i + 1


        ' Rows 78 to 81 are the single-row codes QbII.19 to QbII.22.
        Z2_gara(i).descrizione = "Relazione paesaggistica (DLGS 42/2004)"
        i = i + 1
        Z2_gara(i).descrizione = "Elaborati e relazioni per requisiti acustici (Legge 447/95-DPCM 512/97)"
        i = i + 1
        Z2_gara(i).descrizione = "Relazione energetica (ex Legge 10/91 e s.m.i.)"
        i = i + 1
        Z2_gara(i).descrizione = "Diagnosi energetica (ex Legge 10/91 e s.m.i.) degli edifici esistenti, esclusi i rilievi e le indagini"
        i = i + 1

        Z2_gara(i).descrizione = "Aggiornamento delle prime indicazioni e prescrizioni per la redazione del PSC (art.24, comma 2, lettera n), DPR 207/2010)"
        i = i + 1

        ' Row 83 is the QbII.24 base row. Its bands are at rows 84 and 85, up to 20.000.000 and
        ' beyond.
        Z2_gara(i).descrizione = "Studio di impatto ambientale o di fattibilità ambientale (VIA-VAS-AIA) – (art.24, comma 2, lettera e), DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Studio di impatto ambientale o di fattibilità ambientale (VIA-VAS-AIA) – (art.24, comma 2, lettera e), DPR 207/2010) - Sull'eccedenza fino a € 20.000.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Studio di impatto ambientale o di fattibilità ambientale (VIA-VAS-AIA) – (art.24, comma 2, lettera e), DPR 207/2010) - Sull'eccedenza"
        i = i + 1

        ' Rows 86 to 88 are the QbII.25 rows. Their text matches rows 50 to 52 word for word.
        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI)"
        i = i + 1

        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI) - Sull'eccedenza fino a € 20.000.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Piano di monitoraggio ambientale (art.164, DLGS 163/2006-art.10, comma 3, allegato XXI) - Sull'eccedenza"
        i = i + 1

        ' Rows 89 and 90 are the supervision and verification rows of this stage, with flat rates
        ' 0,0100 and 0,1300. Rows 98 and 99 carry the same two values for the next stage, while
        ' rows 53 and 54 carry 0,0100 and 0,0600.
        Z2_gara(i).descrizione = "Supporto al RUP: supervisione e coordinamento della progettazione definitiva (art.10, comma 1, lettere f), o), p), q), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Supporto RUP: verifica della progettazione definitiva (art.49, DPR 207/2010-art.164, DLGS 163/2006-art.30, allegato XXI)"
        i = i + 1

        ' Row 91 starts QbIII and the b.III category. All eleven rows down to 101 are single
        ' codes.
        Z2_gara(i).descrizione = "Relazione generale e specialistiche, Elaborati grafici, Calcoli esecutivi (art.33, comma 1, lettere a), b), c), d), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Particolari costruttivi e decorativi (art.36, comma 1, lettera c), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Computo metrico estimativo, Quadro economico, Elenco prezzi e eventuale analisi, Quadro dell'incidenza percentuale della quantità di manodopera (art.33, comma 1, lettere f), g), i), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Schema di contratto, capitolato speciale d'appalto, cronoprogramma (art.33, comma 1, lettere l), h), DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Piano di manutenzione dell'opera (art.33, comma 1, lettera e) DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Progettazione integrale e coordinata - Integrazione delle prestazioni specialistiche (art.90, comma 7, DLGS 163/2006)"
        i = i + 1
        Z2_gara(i).descrizione = "Piano di Sicurezza e Coordinamento (art.33, comma 1, lettera f), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Supporto al RUP: per la supervisione e coordinamento della progettazione esecutiva (art.10, comma 1, lettere f), o), p), DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Supporto al RUP: per la verifica della progettazione esecutiva (art.49, DPR 207/2010-art.164, DLGS 163/2006 art.30, allegato XXI)"
        i = i + 1
        Z2_gara(i).descrizione = "Supporto al RUP: per la programmazione e progettazione appalto (art.10, comma 1, lettere h), i), m), s), DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Supporto al RUP: per la validazione del progetto (art.55, DPR 207/2010-art.164, DLGS 163/2006-art.35, allegato XXI)"
        i = i + 1

        ' Row 102 starts QcI and the c.I category.
        Z2_gara(i).descrizione = "Direzione lavori, assistenza al collaudo, prove di accettazione(art.148, DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Liquidazione (art.194, comma 1, DPR 207/10)-Rendicontazioni e liquidazione tecnico contabile (Reg. CE 1698/2005 e s.m.i.)"
        i = i + 1
        Z2_gara(i).descrizione = "Controllo aggiornamento elaborati di progetto, aggiornamento dei manuali d'uso e manutenzione (art.148, comma 4, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Coordinamento e supervisione dell'ufficio di direzione lavori (art.148, comma 2, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo (art.149, DPR 207/2010)"
        i = i + 1
        ' Row 107 is the base row of QcI.05.01. Row 106 above it belongs to the separate code
        ' QcI.05.
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010)"
        i = i + 1
        ' Rows 108 to 112 use the same five band limits again for QcI.05.01. Row 107 is the base
        ' row.
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010) - Sull'eccedenza fino a € 500.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010) - Sull'eccedenza fino a € 1.000.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010) - Sull'eccedenza fino a € 2.500.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010) - Sull'eccedenza fino a € 10.000.000,00"
        i = i + 1
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di direttore operativo GEOLOGO (art.149, DPR 207/2010) - Sull'eccedenza"
        i = i + 1

        ' Row 113 is QcI.06, the first row after the six QcI.05.01 bands.
        Z2_gara(i).descrizione = "Ufficio della direzione lavori, per ogni addetto con qualifica di ispettore di cantiere (art.150, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Variante delle quantità del progetto in corso d'opera (art.161, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Variante del progetto in corso d'opera (art.161, DPR 207/2010)"
        i = i + 1
        ' Rows 116 and 117 are the base and excess rows of QcI.09. Rows 118 and 119 follow the
        ' same pattern for QcI.10.
        Z2_gara(i).descrizione = "Contabilità dei lavori a misura (art.185, DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Contabilità dei lavori a misura (art.185, DPR 207/10) - Sull'eccedenza"
        i = i + 1
        Z2_gara(i).descrizione = "Contabilità dei lavori a corpo (art.185, DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Contabilità dei lavori a corpo (art.185, DPR 207/10) Sull'eccedenza"
        i = i + 1

        ' Rows 120 to 122 are QcI.11 to QcI.13, the last c.I rows.
        Z2_gara(i).descrizione = "Certificato di regolare esecuzione (art.237, DPR 207/2010)"
        i = i + 1
        Z2_gara(i).descrizione = "Coordinamento della sicurezza in esecuzione (art.151, DPR 207/2010)"
        i = i + 1

        Z2_gara(i).descrizione = "Supporto al RUP: per la supervisione e coordinamento della D.L. e della C.S.E. (art.10, comma 1, lettere l), n), r), t), u), v), z), aa), bb), cc), DPR 207/2010)"
        i = i + 1
        ' Row 123 starts QdI and the d.I category. Rows 123 to 127 are all single codes.
        Z2_gara(i).descrizione = "Collaudo tecnico amministrativo (Parte II, Titolo X, DPR 207/10)"
        i = i + 1
        Z2_gara(i).descrizione = "Revisione tecnico contabile (Parte II, Titolo X, DPR 207/10)"
        i = i + 1

        Z2_gara(i).descrizione = "Collaudo statico (Capitolo 9, DM 14/01/2008)"
        i = i + 1

        Z2_gara(i).descrizione = "Collaudo tecnico funzionale degli impianti (DM 22/01/2008 n°37)"
        i = i + 1
        Z2_gara(i).descrizione = "Attestato di certificazione energetica (art.6 DLGS 311/2006) esclusa diagnosi energetica"
        i = i + 1
        ' Row 128 is QeI.01, the first of the two e.I rows.
        Z2_gara(i).descrizione = "Monitoraggi ambientali, naturalistici, fitoiatrici, faunistici, agronomici, zootecnici (artt. 18,28 Parte III All.1-All. 7 DLGS 152/2006)"
        i = i + 1
        ' Last description, row 129. It has no increment, and i is reset right after.
        Z2_gara(i).descrizione = "Ricerche agricole e/o agro-industriali, nelle bioenergie, all'innovazione e sviluppo dei settori di competenza, la statistica, le ricerche di mercato, le attività relative agli assetti societari, alla cooperazione ed all'aggregazione di reti di impresa nel settore agricolo, agroalimentare, ambientale, energetico e forestale (Reg. CE 1698/2005 e s.m.i.)"

        ' Reset from 129, where the description pass left i. Each call must stay on the same row
        ' as its code and description.
        i = 1
        ' Each string holds ten rates separated by semicolons, with a comma as the decimal mark,
        ' one rate per work category in a fixed column order. New rows must keep ten values in the
        ' same order.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0050")
        i = i + 1
        ' Row 2's only rate is 0,0030 in the tenth column, between row 1's 0,0050 and row 3's
        ' 0,0010.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0030")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0010")
        i = i + 1
        ' Rows 4 to 6 have the same rate in the ninth and tenth columns, decreasing 0,0010,
        ' 0,0005, 0,0001 by band.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0010;0,0010")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0005;0,0005")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0001;0,0001")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0050;0,0050")
        i = i + 1
        ' Row 8 puts 0,0300 in the ninth column and leaves the tenth at zero, unlike every other
        ' row from 1 to 15.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0030;0,0030")
        i = i + 1
        ' Rows 10 to 12 are the banded rows of Qa.0.06. The ninth column runs 0,0260, 0,0160,
        ' 0,0100 and the tenth 0,0360, 0,0280, 0,0200.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0260;0,0360")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0160;0,0280")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0100;0,0200")
        i = i + 1
        ' Rows 13 to 15 drop first by 0,0060 and then by 0,0040, giving 0,0180, 0,0120, 0,0080,
        ' the same in both columns.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0180;0,0180")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0120;0,0120")
        i = i + 1
        ' Rows 1 to 15 have zeros in the first eight columns. All their rates sit in the ninth and
        ' tenth columns.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0080;0,0080")
        i = i + 1
        ' Row 16 is the first row with rates in the first nine columns. From here the tenth column
        ' is zero except in rows 22 to 25 and 128.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0450;0,0450;0,0450;0,0450;0,0450;0,0400;0,0350;0,0500;0,0400;0,0000")
        i = i + 1
        ' Row 17 is row 16 doubled in every column. For example, 0,0450 becomes 0,0900 and 0,0350
        ' becomes 0,0700.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0900;0,0900;0,0900;0,0900;0,0900;0,0800;0,0700;0,1000;0,0800;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        ' Rows 18 to 21 are flat across the first nine columns, except row 20, whose ninth column
        ' is 0,0900 instead of 0,0800.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0900;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1600;0,1600;0,1600;0,1600;0,1600;0,1600;0,1600;0,1600;0,1600;0,0000")
        i = i + 1
        ' Rows 22 to 25 again carry rates only in the ninth and tenth columns, like rows 1 to 15.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0200;0,0003")
        i = i + 1
        ' This tenth value has five decimals (0,00025). The literals are not padded to a common
        ' width.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0150;0,00025")
        i = i + 1
        ' Row 24 is the only row among 22 to 25 whose tenth rate exceeds its ninth: 0,0300 against
        ' 0,0250.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0250;0,0300")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0050;0,0015")
        i = i + 1
        ' Row 26 holds exactly the same string as row 17. Each row is loaded from its own literal,
        ' so editing one leaves the other unchanged.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0900;0,0900;0,0900;0,0900;0,0900;0,0800;0,0700;0,1000;0,0800;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        ' Row 28 sets the eighth column to zero and keeps the other eight of the first nine at
        ' 0,0200. Rows 31 to 35 follow the same shape.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0700;0,0700;0,0700;0,0700;0,0700;0,0700;0,0700;0,0700;0,0700;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0300;0,0000")
        i = i + 1
        ' Rows 32 to 35 share one string, with one call per row, because each of these four codes
        ' keeps a row of its own.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0000;0,0150;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0000;0,0150;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0000;0,0150;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0150;0,0000;0,0150;0,0000")
        i = i + 1
        ' Rows 36 to 41 are the six geological bands. In the third column the rate falls by band:
        ' 0,0530, 0,0480, 0,0440, 0,0420, 0,0270, 0,0250.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0390;0,0390;0,0530;0,0390;0,0390;0,0680;0,0530;0,0000;0,0530;0,0000")
        i = i + 1
        ' In each geological band, the first, second, fourth and fifth columns share one value,
        ' and the third, seventh and ninth share another. For row 37 these are 0,0100 and 0,0480,
        ' with 0,0580 in the sixth column.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0480;0,0100;0,0100;0,0580;0,0480;0,0000;0,0480;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0130;0,0130;0,0440;0,0130;0,0130;0,0470;0,0440;0,0000;0,0440;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0180;0,0180;0,0420;0,0180;0,0180;0,0340;0,0420;0,0000;0,0420;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0220;0,0220;0,0270;0,0220;0,0220;0,0190;0,0270;0,0000;0,0270;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0210;0,0210;0,0250;0,0210;0,0210;0,0180;0,0250;0,0000;0,0250;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        ' Rows 43 and 60 are loaded from identical strings.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0100;0,0100;0,0300;0,0100;0,0000;0,0300;0,0000")
        i = i + 1
        ' Rows 44 and 45 have rates in the first five columns only, 0,0300 and 0,0050
        ' respectively.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0050;0,0050;0,0050;0,0050;0,0050;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        ' Rows 47 to 49 are the bands of QbI.17, decreasing in the first column 0,0300, 0,0150,
        ' 0,0050.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0350;0,0350;0,0300;0,0300;0,0350;0,0350;0,0300;0,0350;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0200;0,0200;0,0150;0,0150;0,0200;0,0200;0,0150;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0050;0,0080;0,0080;0,0050;0,0050;0,0080;0,0080;0,0050;0,0080;0,0000")
        i = i + 1
        ' Rows 50 to 52 hold the same three strings as rows 86 to 88. Changing one set does not
        ' change the other.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0180;0,0200;0,0200;0,0180;0,0180;0,0200;0,0200;0,0180;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0080;0,0100;0,0100;0,0080;0,0080;0,0100;0,0100;0,0080;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0040;0,0050;0,0050;0,0040;0,0040;0,0050;0,0050;0,0040;0,0050;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,2300;0,1800;0,1800;0,1600;0,2000;0,2200;0,1800;0,2500;0,1800;0,0000")
        i = i + 1
        ' Row 56 has the same five-column shape as row 44, at 0,0400.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0000;0,0400;0,0000")
        i = i + 1
        ' Row 59 has 0,0700 in columns one, four and five, 0,0400 in two and three, 0,0600 in six,
        ' and 0,0500 in seven to nine.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0700;0,0400;0,0400;0,0700;0,0700;0,0600;0,0500;0,0500;0,0500;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0100;0,0100;0,0300;0,0100;0,0000;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0700;0,0700;0,0700;0,0800;0,0800;0,0700;0,0700;0,0700;0,0700;0,0000")
        i = i + 1
        ' Rows 63 to 66 double their counterparts at rows 31 to 34. Row 31's 0,0300 becomes 0,0600
        ' here, and the 0,0150 of rows 32 to 34 becomes 0,0300 in rows 64 to 66.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0000;0,0600;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0300;0,0000")
        i = i + 1
        ' Rows 67 to 72 are the six QbII.13 bands. The third column falls 0,1030, 0,1070, 0,0960,
        ' 0,0790, 0,0540, 0,0350, and the rates are kept per row, not derived from QbI.11.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0640;0,0640;0,1030;0,0640;0,0640;0,1450;0,1330;0,0000;0,1330;0,0000")
        i = i + 1
        ' In rows 68 to 72, the seventh and ninth columns match the third. The first, second,
        ' fourth and fifth columns share a value, 0,0190 in row 68.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0190;0,0190;0,1070;0,0190;0,0190;0,1140;0,1070;0,0000;0,1070;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0210;0,0210;0,0960;0,0210;0,0210;0,0700;0,0960;0,0000;0,0960;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0290;0,0290;0,0790;0,0290;0,0290;0,0350;0,0790;0,0000;0,0790;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0380;0,0380;0,0540;0,0380;0,0380;0,0200;0,0540;0,0000;0,0540;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0280;0,0280;0,0350;0,0280;0,0280;0,0180;0,0350;0,0000;0,0350;0,0000")
        i = i + 1
        ' Rows 73 to 75 have rates only in the second and third columns: 0,0900, 0,1200 and
        ' 0,1800.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0900;0,0900;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,1200;0,1200;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,1800;0,1800;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0500;0,0500;0,0500;0,0500;0,0500;0,0500;0,0500;0,0500;0,0500;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0600;0,0600;0,0600;0,0600;0,0600;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        ' Row 79 has 0,0200 in its first six columns and zero in the last four.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        ' Rows 80 and 81 stop after the fifth column, at 0,0300 and 0,0200.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        ' Rows 83 to 85 are the QbII.24 bands. The first column falls 0,0900, 0,0450, 0,0150.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0900;0,1000;0,1000;0,0900;0,0900;0,1000;0,1000;0,0900;0,1000;0,0000")
        i = i + 1
        ' Rows 83 to 85 share one pattern. Columns one, four, five and eight take the lower value,
        ' and columns two, three, six, seven and nine the higher, for example 0,0450 and 0,0600 in
        ' row 84. Rows 47 to 52 and 86 to 88 use the same pattern.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0450;0,0600;0,0600;0,0450;0,0450;0,0600;0,0600;0,0450;0,0600;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0150;0,0250;0,0250;0,0150;0,0150;0,0250;0,0250;0,0150;0,0250;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0180;0,0200;0,0200;0,0180;0,0180;0,0200;0,0200;0,0180;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0080;0,0100;0,0100;0,0080;0,0080;0,0100;0,0100;0,0080;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0040;0,0050;0,0050;0,0040;0,0040;0,0050;0,0050;0,0040;0,0050;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,0000")
        i = i + 1
        ' Row 91, the first of b.III, peaks at 0,1500 in the fourth column and drops to 0,0400 in
        ' the fifth, sixth and ninth.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0700;0,1200;0,1200;0,1500;0,0400;0,0400;0,1100;0,0500;0,0400;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1300;0,1300;0,1300;0,0500;0,0500;0,0800;0,0500;0,1000;0,0800;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0300;0,0300;0,0500;0,0500;0,0300;0,0400;0,0300;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0100;0,0100;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0250;0,0250;0,0300;0,0300;0,0300;0,0200;0,0200;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0300;0,0000")
        i = i + 1
        ' Row 97 is a flat 0,1000, and row 99 below it is a flat 0,1300.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1000;0,1000;0,1000;0,1000;0,1000;0,1000;0,1000;0,1000;0,1000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,1300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        ' Row 102 has the largest single value in the table, 0,4500 in the fifth column.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,3200;0,3800;0,3800;0,3200;0,4500;0,4200;0,4200;0,3500;0,1100;0,0000")
        i = i + 1
        ' In row 103, the seventh column, 0,0400, is the highest, and the second and third columns
        ' drop to 0,0200.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0200;0,0200;0,0300;0,0300;0,0300;0,0400;0,0300;0,0300;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0100;0,0000")
        i = i + 1
        ' Rows 107 to 112 are the six QcI.05.01 bands. The third column falls 0,0950, 0,0810,
        ' 0,0710, 0,0520, 0,0420, 0,0300.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0390;0,0390;0,0950;0,0390;0,0390;0,1270;0,0950;0,0000;0,0950;0,0000")
        i = i + 1
        ' Rows 107 to 112 reuse, band by band, the first, second, fourth and fifth column values
        ' of rows 36 to 41: 0,0390, 0,0100, 0,0130, 0,0180, 0,0220, 0,0210. The values that change
        ' are in the third, sixth, seventh and ninth columns.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0100;0,0100;0,0810;0,0100;0,0100;0,1100;0,0810;0,0000;0,0810;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0130;0,0130;0,0710;0,0130;0,0130;0,0770;0,0710;0,0000;0,0710;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0180;0,0180;0,0520;0,0180;0,0180;0,0290;0,0520;0,0000;0,0520;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0220;0,0220;0,0420;0,0220;0,0220;0,0190;0,0420;0,0000;0,0420;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0210;0,0210;0,0300;0,0210;0,0210;0,0180;0,0300;0,0000;0,0300;0,0000")
        i = i + 1
        ' Row 113 is a flat 0,0600 across the first nine columns.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0600;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,1400;0,0900;0,0900;0,1500;0,1500;0,1200;0,1200;0,1100;0,1200;0,0000")
        i = i + 1
        ' Row 115 holds values from 0,3200 to 0,4300, and only row 102 reaches higher.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,4100;0,4300;0,4300;0,3200;0,3200;0,4200;0,3400;0,4000;0,4200;0,0000")
        i = i + 1
        ' Rows 116 and 117 split after the third column. The base row has 0,0600 in columns one to
        ' three and 0,0450 in four to nine, while the excess row has 0,0120 and then 0,0900.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0600;0,0600;0,0600;0,0450;0,0450;0,0450;0,0450;0,0450;0,0450;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0120;0,0120;0,0120;0,0900;0,0900;0,0900;0,0900;0,0900;0,0900;0,0000")
        i = i + 1
        ' Row 119 is row 118 doubled: 0,0450 becomes 0,0900 and 0,0350 becomes 0,0700.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0450;0,0450;0,0450;0,0350;0,0350;0,0350;0,0350;0,0350;0,0350;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0900;0,0900;0,0900;0,0700;0,0700;0,0700;0,0700;0,0700;0,0700;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0000")
        i = i + 1
        ' Row 121 is a flat 0,2500 across the first nine columns.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,2500;0,2500;0,2500;0,2500;0,2500;0,2500;0,2500;0,2500;0,2500;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0400;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0800;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0200;0,0000")
        i = i + 1
        ' Row 125 fills only the second and third columns, with 0,2200 each. Row 126 fills only
        ' the fourth, fifth and seventh, with 0,1800 each.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,2200;0,2200;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,1800;0,1800;0,0000;0,1800;0,0000;0,0000;0,0000")
        i = i + 1
        ' Row 127 keeps rates in the first five columns only, 0,0300 each.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0300;0,0300;0,0300;0,0300;0,0300;0,0000;0,0000;0,0000;0,0000;0,0000")
        i = i + 1
        ' Row 128 carries rates only in the ninth and tenth columns, 0,0020 and 0,0015.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0020;0,0015")
        ' After this increment i is 129. The call that follows fills the final row and leaves i
        ' there.
        i = i + 1
        ' Row 129 is the last call and has no increment after it. Its only rate is 0,0220 in the
        ' ninth column.
        carica_percentuali_Z2_GARA(i, Z2_gara(i), "0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0000;0,0220;0,0000")

    End Sub
End Module
