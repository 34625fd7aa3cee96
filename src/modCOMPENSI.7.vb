' Works out fee percentages for professional services from an amount and a class/category index,
' and fills a Word template with a job's data. Calcola_percentuale_antica2 finds the bracket of
' the scaled amount in Tabella_importi and interpolates a percentage between two columns of
' Tabella_A, writing its results into the clsParcella it receives. Calcola_percentuale instead
' evaluates a closed formula over a clamped amount and returns the value. Both percentage routines
' pass their result through Quattro before storing or returning it. Crea_disciplinare opens a
' template in a visible Word instance and replaces each bracketed placeholder with fields of the
' clsLavoro.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Word = Microsoft.Office.Interop.Word
Partial Module modCOMPENSI
  ''' <summary>
  ''' Tabella_importi is compared with i / 1000, so its entries are on a scale a thousand times
  ''' smaller than i; index 29 of Tabella_A supplies the value used beyond the last threshold.
  ''' </summary>
  Public Sub Calcola_percentuale_antica2(ByVal p As clsParcella)
    '€ CALCOLA_PERCENTUALE
    p.percentuale_prestazione_completa = 0
    p.percentuale_fino_a_5mld = 0
    p.percentuale_oltre_5mld = 0
    ' The amount is scaled by 1936.27 before every comparison, so the thresholds below (250000,
    ' and 5000000 after dividing by 1000) apply to the scaled figure.
    Dim i As Decimal = p.eImporto_delle_opere * 1936.27
    Dim c As Integer = p.Classe_categoria
    Dim s1 As Integer
    Dim s2 As Integer
    ' s1 and s2 are the lower and upper bracket indices, and equal values mean no interpolation.
    ' They stay 0 when no branch assigns them, for example when i / 1000 exceeds
    ' Tabella_importi(28) but not 5000000, and the guard below then skips the lookup.
    Select Case i
      Case Is <= 250000
        s1 = 1
        s2 = 1
      Case Is > 250000
        If (i / 1000) > 5000000 Then
          s1 = 29
          s2 = 29
        Else
          ' Thresholds are scanned upward. An exact hit uses that single column; otherwise the
          ' first larger threshold becomes s2 and the one before it becomes s1. If the first
          ' threshold is already larger, s1 becomes 0.
          For ic = 1 To 28
            If ((i / 1000) = Tabella_importi(ic)) Then
              s1 = ic
              s2 = ic
              Exit For
            ElseIf ((i / 1000) < Tabella_importi(ic)) Then
              s1 = ic - 1
              s2 = ic
              Exit For
            End If
          Next
        End If
    End Select
    'RIFERIMENTI:
    'sub1    classe/categoria
    'sub2    scaglione
    'sub3    applicazione parziale/totale (GC, FC - NORMALE, RIDOTTA)
    If (c <> 0) And (s1 <> 0) Then
      ' Reached only with a nonzero class and lower index, and an exact threshold match reads
      ' Tabella_A directly.
      If s1 = s2 Then
        p.percentuale_prestazione_completa = Tabella_A(c, s1)
      Else
        ' This is linear interpolation between the two bracket columns. Example: with
        ' Tabella_importi(s1)=100, Tabella_importi(s2)=200, Tabella_A(c,s1)=5, Tabella_A(c,s2)=4
        ' and i / 1000 = 150, the slope is -1/100 and the result is 5 + (-0.01 × 50) = 4.5.
        p.percentuale_prestazione_completa = Tabella_A(c, s2) - Tabella_A(c, s1)
        p.percentuale_prestazione_completa = p.percentuale_prestazione_completa / (Tabella_importi(s2) - Tabella_importi(s1))
        p.percentuale_prestazione_completa = p.percentuale_prestazione_completa * ((i / 1000) - Tabella_importi(s1)) + Tabella_A(c, s1)
      End If
    End If
    p.percentuale_prestazione_completa = Quattro(p.percentuale_prestazione_completa)
    ' These two values come from fixed columns 28 and 29 regardless of the amount, and they use
    ' p.Classe_categoria without the zero check applied above.
    p.percentuale_fino_a_5mld = Tabella_A(p.Classe_categoria, 28)
    p.percentuale_oltre_5mld = Tabella_A(p.Classe_categoria, 29)
  End Sub
  ''' <summary>
  ''' Returns a percentage for amount i and class index c by formula rather than by table lookup,
  ''' with i scaled by 1936.27 as in Calcola_percentuale_antica2.
  ''' </summary>
  Public Function Calcola_percentuale(ByVal i As Decimal, ByVal c As Integer) As Double
    'calcolo percentuale prestazioni - tabella A
    Dim import1 As Decimal = i * 1936.27
    ' The scaled amount is clamped, so the result is constant outside that range. Anything at or
    ' below 50000000 is evaluated at 5 × 10^7, and anything at or above 10^11 is evaluated at
    ' 10^11. Example: import1 = 2 × 10^7 gives the same value as 5 × 10^7.
    Select Case import1
      Case Is <= 50000000
        Calcola_percentuale = (5 * 10 ^ 7) ^ n(c) * 10 ^ q(c) + X3(c)
      Case Is >= 100000000000
        Calcola_percentuale = (1 * 10 ^ 11) ^ n(c) * 10 ^ q(c) + X3(c)
      Case Else
        Calcola_percentuale = import1 ^ n(c) * 10 ^ q(c) + X3(c)
    End Select
    Calcola_percentuale = Quattro(Calcola_percentuale)
  End Function
  ''' <summary>
  ''' Each placeholder text must match the template exactly, including case (MatchCase:=1) and the
  ''' typographic apostrophe ’ used in several of them.
  ''' </summary>
  Public Sub Crea_disciplinare(ByVal lavoro As clsLavoro, ByVal f As String)
    Dim w As Word.Application
    Dim mydoc As Word.Document
    ' The Word instance is late-bound and made visible at once. The document is neither saved nor
    ' closed here, so the user receives the filled document to review and save.
    w = CreateObject("Word.Application")
    w.Visible = True
    mydoc = w.Documents.Open(f)

    w.Selection.Find.ClearFormatting()
    w.Selection.Find.Replacement.ClearFormatting()
    ' Replace:=2 replaces every occurrence and Wrap:=1 continues past the end of the document, so
    ' each call acts on the whole document whatever the current selection.
    w.Selection.Find.Execute(FindText:="[inserire nome del Comune]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.città, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire nome della Provincia]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.provincia, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire titolo dell’opera]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Denominazione_lavoro, Replace:=2)
    ' Amounts get thousands separators and up to two decimals, e.g. 1234567.5 becomes 1,234,567.5,
    ' with separator characters following the current culture.
    w.Selection.Find.Execute(FindText:="[inserire importo delle opere]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=VB.Format(lavoro.eImporto_delle_opere, "#,##0.##"), Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire luogo dell’opera]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Luogo_lavoro, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire classe categoria principale]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Descrizione_Classe_categoria_principale, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il nome e cognome del committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.denominazione, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il ruolo del committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.titolo, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il nome dell’ente committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.ente, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire l’indirizzo del committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.indirizzo, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire partita iva del committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.iva, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire codice fiscale del committente]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Cliente.fisco, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il nome e cognome del professionista]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.denominazione, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il nome dell’Albo]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.albo, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire l’indirizzo del professionista]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.indirizzo, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire località del professionista]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.località, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire partita iva del professionista]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.iva, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire codice fiscale del professionista]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.fisco, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire il numero di iscrizione all’Albo]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.num_iscrizione, Replace:=2)
    w.Selection.Find.Execute(FindText:="[inserire gli estremi della polizza]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.Professionista.polizza, Replace:=2)

    w.Selection.Find.Execute(FindText:="[inserire l’importo complessivo dell’onorario]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=VB.Format(lavoro.eImponibile, "#,##0.##"), Replace:=2)
    ' CalcolaLettere produces the words from the same eImponibile value written in figures just
    ' above.
    Dim importo_lettere As String = CalcolaLettere(lavoro.eImponibile)
    w.Selection.Find.Execute(FindText:="[inserire l’importo dell’onorario in lettere]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=importo_lettere, Replace:=2)

    Dim elenco As String = ""
    ' The loop starts at index 2, so the parcel at index 1 never appears in the list. Each entry
    ' is preceded by Chr(13), which Word treats as a paragraph mark, so every service lands on its
    ' own paragraph, the first one included.
    For riga = 2 To lavoro.parcelle.Count
      ' The object text is used only when it is non-empty and the first argument is flagged
      ' inserito; otherwise the description is used. VB And evaluates both sides, so argomenti(1)
      ' is read even when oggetto is empty.
      If lavoro.parcelle(riga).oggetto <> "" And lavoro.parcelle(riga).argomenti(1).inserito Then
        elenco = elenco & Chr(13) & lavoro.parcelle(riga).oggetto
      Else
        elenco = elenco & Chr(13) & lavoro.parcelle(riga).descrizione
      End If
    Next
    w.Selection.Find.Execute(FindText:="[inserire le prestazioni]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=elenco, Replace:=2)
    ' Today.Date is converted to text implicitly under Option Strict Off, using the current
    ' culture's date format.
    w.Selection.Find.Execute(FindText:="[inserire la data]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=Today.Date, Replace:=2)

    ' Unlike the other amounts, costo_copia is passed without a Format pattern and converted to
    ' text implicitly.
    w.Selection.Find.Execute(FindText:="[inserire il costo copia aggiuntiva]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=lavoro.costo_copia, Replace:=2)
    importo_lettere = CalcolaLettere(lavoro.costo_copia)
    w.Selection.Find.Execute(FindText:="[inserire il costo copia aggiuntiva in lettere]", MatchCase:=1, MatchWholeWord:=0, MatchWildcards:=0, MatchSoundsLike:=0, MatchAllWordForms:=0, Forward:=1, Wrap:=1, Format:=0, ReplaceWith:=importo_lettere, Replace:=2)

    w.Visible = True

  End Sub
End Module
