' Builds a fixed catalogue of 102 entries in prestazioni_giudiziali in four passes, and every pass
' reaches a slot only by its index. The first pass stores a code in sigla. The second stamps a
' category text onto twelve contiguous index ranges. The third stores a description. The fourth
' gives each entry, with its index and a semicolon-terminated string of comma-decimal values, to
' carica_percentuali_prestazioni. Position is the only link between the passes, so the four lists
' and the twelve ranges must stay aligned one for one: inserting or removing an entry means
' shifting all four lists and every later range.
Option Strict Off
Option Explicit On
Partial Module modDorberel

    ''' <summary>
    ''' Writes indices 1 through 102 and never index 0, so prestazioni_giudiziali must accept index
    ''' 102. If it does not, the first out-of-range write raises an exception partway through,
    ''' leaving earlier entries filled and later ones untouched. Every field here is assigned
    ''' outright rather than appended, so calling the method again rewrites sigla, categoria and
    ''' descrizione with the same text.
    ''' </summary>
    Public Sub carica_prestazioni_giudiziali()

        ' One cursor serves all four passes. The sequential passes move it with a = a + 1 after an
        ' explicit a = 1, and the category loops drive it as a For counter, which leaves it at 103
        ' after the last loop. That is why the next pass sets it back to 1.
        Dim a As Integer

        'riempio la matrice delle prestazioni
        a = 1
        ' Slot 1 gets QaI.01, and each following increment moves one slot, so a code's index is
        ' its position in this list. The QaI group fills 1 to 3, which is exactly the first
        ' category range below.
        prestazioni_giudiziali(a).sigla = "QaI.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaI.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaI.03"
        a = a + 1
        ' The QaII codes land at 4, 5 and 6, matching the 4 To 6 category loop.
        prestazioni_giudiziali(a).sigla = "QaII.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaII.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaII.03"
        a = a + 1
        ' The QaIII codes take 7 through 11, five slots, matching the 7 To 11 loop.
        prestazioni_giudiziali(a).sigla = "QaIII.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIII.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIII.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIII.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIII.05"
        a = a + 1
        ' The QaIV codes use a single digit after the dot and are stored exactly as written. They
        ' take 12 through 19, eight slots, matching the 12 To 19 loop.
        prestazioni_giudiziali(a).sigla = "QaIV.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.2"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.3"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.4"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.5"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.6"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.7"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaIV.8"
        a = a + 1
        ' The QaV codes take 20, 21 and 22.
        prestazioni_giudiziali(a).sigla = "QaV.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaV.2"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QaV.3"
        a = a + 1
        ' The QbI group starts at 23 and runs eighteen slots to 40, matching the 23 To 40 loop.
        prestazioni_giudiziali(a).sigla = "QbI.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.05"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.06"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.07"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.08"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.09"
        a = a + 1
        ' Index 32 holds the text QbI.1, placed right after QbI.09 at 31 and before QbI.11 at 33.
        ' Codes are plain strings, so any code matched against sigla must use these exact
        ' characters.
        prestazioni_giudiziali(a).sigla = "QbI.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.11"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.12"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.13"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.14"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.15"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.16"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.17"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbI.18"
        a = a + 1
        ' The QbII group starts at 41 and runs twenty-four slots to 64.
        prestazioni_giudiziali(a).sigla = "QbII.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.05"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.06"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.07"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.08"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.09"
        a = a + 1
        ' Index 50 holds QbII.1, between QbII.09 at 49 and QbII.11 at 51.
        prestazioni_giudiziali(a).sigla = "QbII.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.11"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.12"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.13"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.14"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.15"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.16"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.17"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.18"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.19"
        a = a + 1
        ' Index 60 holds QbII.2, right after QbII.19 at 59. QbII.24 then closes the group at 64.
        prestazioni_giudiziali(a).sigla = "QbII.2"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.21"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.22"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.23"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbII.24"
        a = a + 1
        ' The QbIII group runs from 65 to 75. Within it, QbIII.1 sits at 74 and QbIII.11 at 75.
        prestazioni_giudiziali(a).sigla = "QbIII.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.05"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.06"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.07"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.08"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.09"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIII.11"
        a = a + 1
        ' The QbIV codes take 76 through 80, five slots.
        prestazioni_giudiziali(a).sigla = "QbIV.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIV.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIV.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIV.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QbIV.05"
        a = a + 1
        ' The QcI group runs thirteen slots from 81 to 93. QcI.1 is at 90 and QcI.13 closes the
        ' group at 93.
        prestazioni_giudiziali(a).sigla = "QcI.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.05"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.06"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.07"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.08"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.09"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.11"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.12"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcI.13"
        a = a + 1
        ' The QcII codes take 94, 95 and 96.
        prestazioni_giudiziali(a).sigla = "QcII.1"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcII.2"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QcII.3"
        a = a + 1
        ' The QdI group takes 97 to 102.
        prestazioni_giudiziali(a).sigla = "QdI.01"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QdI.02"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QdI.03"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QdI.04"
        a = a + 1
        prestazioni_giudiziali(a).sigla = "QdI.05"
        a = a + 1
        ' This is the 102nd and last code. The highest category bound, the number of descriptions
        ' and the number of value strings must all end at this same index.
        prestazioni_giudiziali(a).sigla = "QdI.06"

        ' The ranges are inclusive at both ends and must cover 1 to 102 with no gap or overlap. An
        ' index left out keeps whatever categoria it already had, and where two ranges overlap the
        ' later loop wins. Each range here matches one code prefix group.
        For a = 1 To 3
            prestazioni_giudiziali(a).categoria = "PREMESSE E FATTIBILITA'"
        Next

        For a = 4 To 6
            ' 4 To 6 covers exactly the three QaII slots.
            prestazioni_giudiziali(a).categoria = "STIME E VALUTAZIONI"
        Next

        For a = 7 To 11
            ' 7 To 11 covers five slots, the QaIII codes.
            prestazioni_giudiziali(a).categoria = "RILIEVI STUDI ED ANALISI"
        Next

        For a = 12 To 19
            ' 12 To 19 covers eight slots (19 − 12 + 1), the QaIV codes.
            prestazioni_giudiziali(a).categoria = "CONSULENZE E CURATELE"
        Next

        For a = 20 To 22
            ' 20 To 22 covers the three QaV slots.
            prestazioni_giudiziali(a).categoria = "PIANI ECONOMICI"
        Next

        For a = 23 To 40
            ' 23 To 40 covers the eighteen QbI codes.
            prestazioni_giudiziali(a).categoria = "PROGETTAZIONE PRELIMINARE"
        Next

        For a = 41 To 64
            ' 41 To 64 covers the twenty-four QbII codes, from QbII.01 to QbII.24.
            prestazioni_giudiziali(a).categoria = "PROGETTAZIONE DEFINITIVA"
        Next

        For a = 65 To 75
            ' 65 To 75 covers the eleven QbIII codes.
            prestazioni_giudiziali(a).categoria = "PROGETTAZIONE ESECUTIVA"
        Next

        For a = 76 To 80
            ' 76 To 80 covers the five QbIV codes.
            prestazioni_giudiziali(a).categoria = "PIANIFICAZIONE E PROGRAMMAZIONE"
        Next

        For a = 81 To 93
            ' 81 To 93 covers the thirteen QcI codes.
            prestazioni_giudiziali(a).categoria = "ESECUZIONE DEI LAVORI"
        Next

        For a = 94 To 96
            ' 94 To 96 covers the three QcII codes.
            prestazioni_giudiziali(a).categoria = "MONITORAGGI"
        Next

        For a = 97 To 102
            ' 97 To 102 is the last range, and its upper bound must equal the final code's index.
            ' When this loop exits, a holds 103.
            prestazioni_giudiziali(a).categoria = "VERIFICHE E COLLAUDI"
        Next

        'descrizione delle prestazioni

        a = 1
        ' The cursor left at 103 by the last loop has just been reset to 1, so description n pairs
        ' with the nth code. For example, this first text goes to index 1 (QaI.01) and the next
        ' text to index 2 (QaI.02).
        prestazioni_giudiziali(a).descrizione = "Relazione illustrativa (art. 14, c.1, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione illustrativa, Elaborati progettuali e tecnico economici (art. 14, c.2, dPR 207/2010) - Prestaz. richiesta in caso di progetto posto a base di gara (art.14 c.2 dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: accertamenti e verifiche preliminari"
        a = a + 1
        ' Index 4 starts the QaII descriptions, the first of three that fall in the 4 To 6
        ' category range.
        prestazioni_giudiziali(a).descrizione = "Stime e valutazioni sintetiche"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Stime e valutazioni particolareggiate"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Stime e valutazioni analitiche"
        a = a + 1
        ' Index 7, the first entry of the 7 To 11 range.
        prestazioni_giudiziali(a).descrizione = "Rilievi, studi e classificazioni agronomiche, colturali, delle biomasse e delle attività  produttive"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Rilievo botanico e analisi vegetazionali dei popolamenti erbacei ed arborei ed animali"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Elaborazioni, analisi  e valutazioni con modelli numerici, software dedicati, (incendi boschivi, diffusione inquinanti, idrologia ed idrogeologia, regimazione delle acque, idraulica, colate di fango e di detriti, esondazioni, aree di pericolo, stabilità dei pendii, filtrazioni, reti ecologiche e dinamiche ecologiche"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Controlli ed Analisi chimiche fisiche, biologiche, ogm e sensoriali"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Valutazioni della qualità di processo e di prodotto"
        a = a + 1
        ' Index 12 opens the eight descriptions of the 12 To 19 range.
        prestazioni_giudiziali(a).descrizione = "Consulenze e curatele aziendali"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Consulenze e pareri e studi nel settore dell’ecologia, della difesa ambientale e della natura, della difesa delle piante e dei loro prodotti, idrogeologia, nivologia e assestamento faunistica – atto fitoiatrico"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazioni tecniche e specialistiche"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Predisposizioni di fascicoli aziendali e di progetto finalizzati all’accesso ai contributi comunitari"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Predisposizione e curatela del fascicolo per il rilascio di VAS-VIA-AIA"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Predisposizione e curatela del fascicolo per il rilascio di autorizzazioni"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Assistenza tecnica, economica, contrattuale e fiscale"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Consulenza aziendale, tecnica, fiscale, amministrativa e del lavoro"
        a = a + 1
        ' Index 20, the first of the three entries for 20 To 22.
        prestazioni_giudiziali(a).descrizione = "Piani economici, aziendali, business plan e di investimento"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Bilanci aziendali, inventari e studi di fattibilità tecnico economica"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Amministrazione e gestione di aziende agricole, forestali, agro-industriali, zootecniche ed ambientali"
        a = a + 1
        ' Index 23 opens the 23 To 40 block, paired with QbI.01.
        prestazioni_giudiziali(a).descrizione = "Relazioni, planimetrie, elaborati grafici (art.17, c.1, lettere a), b), e), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Calcolo sommario spesa, quadro economico di progetto (art.17, c.1, lettere g), h), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Piano economico e finanziario di massima  (art.17, c.4, dPR 207/10 - art.164 Dlgs 163/06 - art.1, c.3, all.XXI) - Prestaz. richiesta in caso di affidamento di concessione per LLPP (art.17 c.4 dPR 207/2010, art.164 Dlgs 163/06, art.1 c.3 all.XXI)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Capitolato speciale descrittivo e prestazionale, schema di contratto  (art.17, c.3, lettere b), c), dPR 207/10 - art.164, Dlgs 163/06 - art.7, Allegato XXI) - Prestaz. richiesta in caso di progetto posto a base di gara o di concessione per LLPP (art.17 c.3b-c dPR 207/2010, art.164 Dlgs 163/06, art.1 c.2(i)-4 all.XXI, art.53, c.2b Dlgs 163/06)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine geotecnica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine idrologica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine idraulica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine sismica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine archeologica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine geologica (art.19, c.1, dPR 207/10)"
        a = a + 1
        ' Index 33, paired with QbI.11. Its text only partly matches the texts at 54 and 70.
        prestazioni_giudiziali(a).descrizione = "Progettazione integrale e coordinata - Integrazione delle prestazioni specialistiche (art.90, c.7,  Dlgs 163/06) – Relazione tecno-alimentare"
        a = a + 1
        ' Index 34. The string is stored as written, including its trailing space.
        prestazioni_giudiziali(a).descrizione = "Studio di inserimento urbanistico (art.164, Dlgs 163/06 - art.1, c.2, lettera  l), all.XXI - Prest. richiesta ai sensi art.164 Dlgs 163/06, art.1 c.2(l) Allegato XXI "
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione tecnica sullo stato di consistenza degli immobili da ristrutturare (art.17, c.3, lettera a), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Prime indicazioni di progettazione antincendio (DM 6/02/1982)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Prime indicazioni e prescrizioni per la stesura dei Piani di Sicurezza"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Studi di prefattibilità ambientale/Sicurezza alimentare"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: supervisione e coordinamento della progettazione preliminare"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: verifica della progettazione preliminare"
        a = a + 1
        ' Index 41 opens the 41 To 64 block, paired with QbII.01.
        prestazioni_giudiziali(a).descrizione = "Relazioni generale e tecniche, Elaborati grafici art.24, c.2, lettere a), b), d), f), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Disciplinare descrittivo e prestazionale (art.24, c.2, lettera g), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Elenco prezzi, Computo metrico estimativo, Quadro economico (art.24, c.2, lettere l), m), o), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Studio di inserimento urbanistico (art.24, c.2, lettera c), dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Schema di contratto, Capitolato speciale d'appalto"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine geotecnica (art.26, c.1, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine idrologica (art.26, c.1, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine idraulica (art.26, c.1, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine sismica (art.19, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di indagine geologica (art.26, c.1, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Analisi storico critica e relazione sulle strutture esistenti (art.26, dPR 207/10 - cap.8.5, DM 14/01/2008)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione sulle indagini dei materiali e delle strutture per edifici esistenti (art.26, dPR 207)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Verifica sismica delle strutture esistenti e individuazione delle carenza strutturali (art.26, dPR - cap.8.5, DM 14/01/2008)"
        a = a + 1
        ' Index 54 carries text identical to index 70. A description therefore cannot identify an
        ' entry, and only the index or sigla tells them apart.
        prestazioni_giudiziali(a).descrizione = "Progettazione integrale e coordinata - Integrazione delle prestazioni specialistiche (art.90, c.7, Dlgs 163/2006)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Elaborati di  progettazione antincendio (DM 16/02/1982)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione paesaggistica (Dlgs 42/2004)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Elaborati e relazioni per requisiti acustici (Legge 447/95 - DPCM 512/97)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Relazione di qualificazione energetica (art.8, Dlgs 311/2006)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Diagnosi e qualificazione energetica degli edifici esistenti (dPR 59), esclusi i rilievi e le indagini"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Aggiornamento delle prime indicazioni e prescrizioni per la redazione del PSC"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Studio di impatto ambientale o di fattibilità ambientale (VIA-VAS- AIA) – Indagini alimentari ed analisi predittive di sicurezza alimentare"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: supervisione e coordinamento della progettazione definitiva"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: verifica della progettazione definitiva"
        a = a + 1
        ' Index 64, the last slot of the 41 To 64 range, paired with QbII.24.
        prestazioni_giudiziali(a).descrizione = "Piani urbanistici esecutivi, piani di sviluppo aziendale, piani di utilizzazione forestale"
        a = a + 1
        ' Index 65 opens the 65 To 75 block, paired with QbIII.01.
        prestazioni_giudiziali(a).descrizione = "Relazione generale e specialistiche, Elaborati grafici, Calcoli esecutivi (art.33, c.1, lettere a), b), c), d), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Particolari costruttivi e decorativi (art.36, c.1, lettera c), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Computo metrico estimativo, Quadro economico, Elenco prezzi e eventuale analisi, Quadro dell'incidenza percentuale della quantità di manodopera (art.33, c.1, lettere  f),  g),  i), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Schema di contratto, capitolato speciale d'appalto, cronoprogramma (art.33, c.1, lettere l), h), dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Piano di manutenzione dell'opera (art.33, c.1, lettera e) dPR 207/10)"
        a = a + 1
        ' Index 70, with the same text as index 54.
        prestazioni_giudiziali(a).descrizione = "Progettazione integrale e coordinata - Integrazione delle prestazioni specialistiche (art.90, c.7, Dlgs 163/2006)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Piano di Sicurezza e Coordinamento – Piano di sicurezza alimentare"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: per la supervisione e coordinamento della progettazione esecutiva"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: per la verifica della progettazione esecutiva"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: per la  programmazione e progettazione appalto"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: per la validazione del progetto"
        a = a + 1
        ' Index 76 opens the five entries of the 76 To 80 range.
        prestazioni_giudiziali(a).descrizione = "Pianificazione"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Pianificazione forestale. paesaggistica, naturalistica ed ambientale"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Piani aziendali agronomici, di concimazione, fertilizzazione, reflui e fitoiatrici"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Programmazione economica, territoriale, locale e rurale"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Rilievi e controlli del terreno, analisi geoambientali di risorse e rischi, studi di geologia applicata alla pianificazione urbanistico territoriale ambientale e alla difesa del suolo"
        a = a + 1
        ' Index 81 opens the thirteen entries of the 81 To 93 range, paired with QcI.01.
        prestazioni_giudiziali(a).descrizione = "Direzione lavori, assistenza al collaudo, prove d'officina (art.148, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Liquidazione (art.194, c.1, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Controllo aggiornamento elaborati di progetto, aggiornamento dei manuali d'uso e manutenzione (art.148, c.4, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Coordinamento e supervisione dell'ufficio di direzione lavori (art.148, c.2, Dlgs 163/06)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Ufficio della direzione lavori, addetti con qualifica di direttore operativo (art.149, Dlgs 163/06)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Ufficio della direzione lavori, addetti con qualifica di ispettore di cantiere (art.150, Dlgs 163/06)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Variante delle quantità del progetto in corso d'opera (art.161, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Variante del progetto  in corso d'opera (art.161, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Contabilità dei lavori a misura (art.185, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Contabilità dei lavori a corpo (art.185, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Certificato di regolare esecuzione (art.237, dPR 207/2010)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Coordinamento della sicurezza in esecuzione"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Supporto al RUP: per la supervisione e coordinamento della D.L. e della C.S.E."
        a = a + 1
        ' Index 94 opens the 94 To 96 range.
        prestazioni_giudiziali(a).descrizione = "Monitoraggi ambientali, naturalistici, fitoiatrici, faunistici, agronomici, zootecnici"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Ricerche, statistiche ed analisi swot"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Ricerche agricole e/o agro-industriali, nelle bioenergie, all'innovazione e sviluppo dei settori di competenza, la statistica, le ricerche di mercato, le attività relative agli assetti societari, alla cooperazione ed all'aggregazione di reti di impresa"
        a = a + 1
        ' Index 97 opens the last block, 97 To 102, paired with QdI.01.
        prestazioni_giudiziali(a).descrizione = "Collaudo tecnico amministrativo (Parte II, Titolo X, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Revisione tecnico contabile (Parte II, Titolo X, dPR 207/10)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Liquidazione, patrocini ed arbitrati"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Collaudo statico (Capitolo 9, DM 14/01/2008)"
        a = a + 1
        prestazioni_giudiziali(a).descrizione = "Collaudo tecnico funzionale degli impianti (DM 22/01/2008 n 37)"
        a = a + 1
        ' This is the 102nd description, which keeps the description count equal to the code
        ' count.
        prestazioni_giudiziali(a).descrizione = "Attestato di certificazione energetica (art.6 Dlgs 311/2006) – Attestato di collaudo e certificazioni di qualità"


        'per ogni prestazione inserisco la percentuale associata al tipo di prestazione
        'in funzione del tipo di importo

        a = 1
        ' The cursor is back at 1, and each call receives both the index and the entry at that
        ' index, plus one value string. The values stay text here and are not parsed in this
        ' method, so they must be written in whatever form the receiver reads. Each value ends
        ' with a semicolon, uses a comma as decimal separator, and an empty position is just two
        ' adjacent semicolons. Index 1's string holds seven filled positions, the sixth being
        ' 0,05.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,045;0,045;0,045;0,04;0,035;0,05;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,09;0,09;0,09;0,08;0,07;0,1;0,08;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        ' Index 4's string has eight positions rather than seven, the eighth being 0,005. The
        ' number of positions therefore varies between entries.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,04;0,04;0,04;0,04;0,04;0,04;0,09;0,005;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,08;0,08;0,08;0,08;0,08;0,08;0,16;0,009;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,16;0,16;0,16;0,16;0,16;0,16;0,02;0,016;")
        a = a + 1
        ' Index 7 starts with six empty positions and fills only positions 7 (0,015) and 8
        ' (0,0003).
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,015;0,0003;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,015;0,00025;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,025;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,01;0,0001;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,05;0,001;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,005;0,0001;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,006;0,0012;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,03;0,0015;")
        a = a + 1
        ' Index 15 fills only position 7 (0,15) and has no eighth field at all, while index 14
        ' just before it has eight.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,15;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,06;0,07;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,035;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,14;0,0015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,024;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,1;")
        a = a + 1
        ' Index 23, the first QbI entry, reuses exactly the same string as index 2.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,09;0,09;0,09;0,08;0,07;0,1;0,08;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;0,03;0,03;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,07;0,07;0,07;0,07;0,07;0,07;0,07;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;0,03;0,03;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,015;0,015;0,015;0,015;0,015;0,015;0,015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,015;0,015;0,015;0,015;0,015;0,015;0,015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,015;0,015;0,015;0,015;0,015;0,015;0,015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,015;0,015;0,015;0,015;0,015;0,015;0,015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,05;0,05;0,05;0,05;0,05;0,05;0,05;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        ' In index 34, position 6 is empty while positions 5 and 7 are filled, so empty positions
        ' can fall in the middle of a string.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,01;0,03;0,01;;0,03;")
        a = a + 1
        ' Index 35 fills positions 1 to 3 with 0,03, and the four trailing semicolons leave
        ' positions 4 to 7 empty.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,005;0,005;0,005;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,06;0,06;0,06;0,06;0,06;0,06;0,06;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,06;0,06;0,06;0,06;0,06;0,06;0,06;")
        a = a + 1
        ' Index 41 opens the QbII block with a different value in nearly every position, for
        ' example 0,18 in position 2 and 0,25 in position 6.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,23;0,18;0,2;0,22;0,2;0,25;0,22;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,07;0,04;0,07;0,06;0,05;0,05;0,06;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,01;0,03;0,01;0,01;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,07;0,07;0,08;0,07;0,07;0,07;0,07;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,09;0,09;0,09;0,09;0,09;0,09;0,09;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;0,03;0,03;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;0,03;0,03;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;0,03;0,03;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,15;0,15;0,15;0,15;0,15;0,15;0,15;")
        a = a + 1
        ' Indices 51, 52 and 53 each fill only position 2: here 0,09, then 0,12 and 0,18.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";0,09;;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";0,12;;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";0,18;;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,05;0,05;0,05;0,05;0,05;0,05;0,05;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,06;0,06;0,06;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        ' Index 57 fills positions 1 to 4, and the last three positions are empty.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,03;0,03;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;;;;;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,15;0,12;0,19;0,19;0,22;0,19;0,23;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,13;0,13;0,13;0,13;0,13;0,13;0,13;")
        a = a + 1
        ' Index 64, the last of the QbII block, fills only positions 7 and 8, both 0,3.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,3;0,3;")
        a = a + 1
        ' Index 65, the first QbIII entry: 0,1 in position 1 through 0,04 in position 7.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,1;0,12;0,15;0,04;0,09;0,05;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,13;0,13;0,05;0,08;0,05;0,1;0,08;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,04;0,03;0,05;0,03;0,04;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,01;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,025;0,03;0,03;0,02;0,02;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,05;0,05;0,05;0,05;0,05;0,05;0,05;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,1;0,1;0,1;0,1;0,1;0,1;0,1;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,13;0,13;0,13;0,13;0,13;0,13;0,13;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,04;0,04;0,04;0,04;0,04;0,04;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,01;0,01;0,01;0,01;0,01;0,01;0,01;")
        a = a + 1
        ' Index 76 opens the QbIV block and, like the rest of it, leaves positions 1 to 6 empty.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,005;0,006;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,005;0,005;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,003;0,003;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,004;0,005;")
        a = a + 1
        ' Index 81, the first QcI entry, fills all seven positions, for example 0,38 in position
        ' 2.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,32;0,38;0,32;0,42;0,42;0,35;0,42;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,03;0,02;0,03;0,03;0,04;0,03;0,03;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,1;0,1;0,1;0,1;0,1;0,1;0,1;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,06;0,06;0,06;0,06;0,06;0,06;0,06;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,14;0,09;0,15;0,12;0,12;0,11;0,12;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,41;0,43;0,32;0,42;0,34;0,4;0,42;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,18;0,18;0,13;0,13;0,13;0,13;0,13;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,1;0,1;0,08;0,08;0,08;0,08;0,08;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,04;0,04;0,04;0,04;0,04;0,04;0,04;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,25;0,25;0,25;0,25;0,25;0,25;0,25;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,04;0,04;0,04;0,04;0,04;0,04;0,04;")
        a = a + 1
        ' Index 94 opens the QcII block, using positions 7 and 8 only.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,002;0,0015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,018;0,0015;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,022;")
        a = a + 1
        ' Index 97 opens the QdI block with 0,08 in each of the seven positions.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,08;0,08;0,08;0,08;0,08;0,08;0,08;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,02;0,02;0,02;0,02;0,02;0,02;0,02;")
        a = a + 1
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;;;;;0,13;")
        a = a + 1
        ' Index 100 fills position 2 alone with 0,22.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";0,22;;;;;;")
        a = a + 1
        ' Index 101 fills positions 3 and 5 with 0,18. Positions 1, 2, 4, 6 and 7 are empty.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), ";;0,18;;0,18;;;")
        a = a + 1
        ' This is the 102nd and final call. It fills positions 1 to 3 and 7 with 0,05 and leaves 4
        ' to 6 empty, and it keeps the value-string count equal to the code count.
        carica_percentuali_prestazioni(a, prestazioni_giudiziali(a), "0,05;0,05;0,05;;;;0,05;")
    End Sub
End Module
