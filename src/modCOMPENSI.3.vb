' Builds the catalogue of fee-sheet item types, fills a TreeView with the optional supplementary
' services for each project phase, and draws the client and project header on a preview or print
' sheet. crea_tipi_parcelle empties tipi_parcelle and registers every type through
' Crea_tipo_parcella under its string key, so it must run before any lookup by key.
' Carica_integrative reads the enabled phases from ww.fasi and the current sheet
' ww.parcelle(ww.indice), and maps fixed child positions to that sheet's flags.
' Scrivi_intestazione works on a late-bound job object, which Option Strict Off allows, and writes
' the composed location back into it.
Option Strict Off
Option Explicit On

Imports System.Math
Imports C1.C1Preview


Partial Module modCOMPENSI

    '-------------------------------------------
    'Dati generali dell'opera
    '-------------------------------------------
    '-------------------------------------------
    'Calcolo degli onorari

    Public Sub crea_tipi_parcelle()
        ' Each type is added under its key, so clearing first stops a second call from adding keys
        ' that are already present.
        tipi_parcelle.Clear()

        ' Arguments are key, level, enabled flag, short caption, group number and long
        ' description. Only OPE_OGGETTO, OPE_GIUDIZIALI and OPE_IVA_CONTRIB are created enabled.
        ' Group 2 is used only here, group 1 only for the two integrated-coordination types, and
        ' group 4 for the wizard and summary types.
        Crea_tipo_parcella("OPE_OGGETTO", 0, True, "Dati generali opera", 2, "Dati generali dell'opera")
        Crea_tipo_parcella("OPE_GIUDIZIALI", 0, True, "Parametri giudiziali", 0, "Parametri per la liquidazione dei compensi ai sensi del DM 140/2012 ")
        Crea_tipo_parcella("OPE_PIC_PUBBLICO", 0, False, "Integr. coord. DM 4.4.2001", 1, "Prestazione integrale coordinata basata sul DM 4.4.2001")
        Crea_tipo_parcella("OPE_PIC_PRIVATI", 0, False, "Integr. coord. L 143/49", 1, "Prestazione integrale coordinata basata sulla Legge 143/49")
        Crea_tipo_parcella("OPE_GARA", 0, False, "Bellanix a base di gara", 0, "Bellanix a base di gara per affidamento di contratti di servizi ai sensi del DM 143/2013 ")

        Crea_tipo_parcella("OPE_PUBBLICO", 0, False, "Progetto DL DM 4.4.01", 0, "Prestazione per progetto e/o DL basata sul DM 4.4.2001")
        Crea_tipo_parcella("OPE_PRIVATI", 0, False, "Progetto DL L 143/49", 0, "Prestazione per progetto e/o DL basata sulla Legge 143/1949")
        Crea_tipo_parcella("OPE_MISURA", 0, False, "Misura e contabilità", 0, "Prestazione per misura e contabilità dei lavori")
        Crea_tipo_parcella("OPE_VARIANTI", 0, False, "Perizie", 0, "Prestazione per perizie modificative o integrative")

        Crea_tipo_parcella("OPE_COLLAUDO", 0, False, "Collaudo amm. C.R.E.", 0, "Prestazione per collaudo amministrativo/C.R.E.")
        Crea_tipo_parcella("OPE_COLL_TECNICO", 0, False, "Collaudo tecnico specialistico", 0, "Prestazione per collaudo tecnico specialistico")
        Crea_tipo_parcella("OPE_COLL_TECNICO_PRIVATI", 0, False, "Coll.tec. specialistico L 143/49", 0, "Prestazione per collaudo tecnico specialistico Legge 143/1949")

        Crea_tipo_parcella("OPE_494", 0, False, "Sicurezza cantieri", 0, "Prestazione per coordinamento sicurezza cantieri")

        Crea_tipo_parcella("OPE_CTU", 0, False, "Perzie giudiziarie", 0, "Perizie o consulenze tecniche per autorità giudiziaria")

        Crea_tipo_parcella("OPE_RILIEVO", 0, False, "Rilievo plano altimetrico", 0, "Prestazione per rilievo planoaltimetrico")
        Crea_tipo_parcella("OPE_RILMAN", 0, False, "Rilievo manufatti", 0, "Prestazione per rilievo manufatti")
        Crea_tipo_parcella("OPE_AMBIENTE", 0, False, "Impatto ambientale", 0, "Prestazione per analisi impatto ambientale")

        Crea_tipo_parcella("OPE_ESPROPRIO", 0, False, "Piani di esproprio", 0, "Prestazione per piani di esproprio")

        Crea_tipo_parcella("OPE_RDP", 0, False, "Resposansabile procedimento", 0, "Prestazione di responsabile del procedimento")
        Crea_tipo_parcella("OPE_SUPPORTO", 0, False, "Supporto al RUP", 0, "Prestazione di supporto al responsabile del procedimento")

        Crea_tipo_parcella("OPE_VACAZIONE", 0, False, "A vacazione", 0, "Prestazione a vacazione")
        Crea_tipo_parcella("OPE_DISCREZIONE", 0, False, "A discrezione", 0, "Prestazione a discrezione")

        Crea_tipo_parcella("OPE_URBANISTICA", 0, False, "Piani urbanistici", 0, "Prestazione urbanistiche")

        Crea_tipo_parcella("OPE_WIZ_ESTRAI_PER_FASI", 0, False, "Estrai per fasi", 4, "Estrae le prestazioni di una certa fase")
        Crea_tipo_parcella("OPE_WIZ_TABELLA_FASI", 0, False, "Tabella per fasi", 4, "Genera il riepilogo per fasi dell'opera")
        Crea_tipo_parcella("OPE_QE", 0, False, "Quadro economico", 4, "Genera il quadro economico dell'opera")

        Crea_tipo_parcella("OPE_IVA_CONTRIB", 0, True, "Iva e contrib.", 4, "Aggiunge o toglie IVA e/o contributi obbligatori")
        Crea_tipo_parcella("OPE_Q_GENERALE", 0, False, "Quadro generale", 4, "Crea il quadro riepilogativo generale")
        Crea_tipo_parcella("OPE_Q_PRESTAZIONI", 0, False, "Quadro prestazioni", 4, "Crea il quadro riepilogativo delle prestazioni")
        Crea_tipo_parcella("OPE_RIE_CNI", 0, False, "Riepilogo CNI", 4, "Crea un riepilogo in formato CNI")
        Crea_tipo_parcella("OPE_PER_FASI", 0, False, "Tabella fasi", 4, "Riepiloga per fasi")
    End Sub

    ''' <summary>
    ''' Creates one clsTipoParcella from the arguments and stores it in tipi_parcelle. When descr is
    ''' omitted, the description is an empty string.
    ''' </summary>
    Public Sub Crea_tipo_parcella(ByVal chiave As String, ByVal l As Integer, ByVal abil As Boolean, ByVal dida As String, ByVal tipo As Integer, Optional ByVal descr As String = "")
        Dim t As New clsTipoParcella
        t.chiave = chiave
        t.livello = l
        t.abilitata = abil
        t.dida = dida
        t.tipo = tipo
        t.descrizione = descr
        ' The key is what lets other code find the type by its string name, so each key must be
        ' unique.
        tipi_parcelle.Add(t, chiave)
        t = Nothing
    End Sub


    ''' <summary>
    ''' Clears the tree and adds one keyed parent node for each enabled phase from 1 to 4, with its
    ''' supplementary services as children. The checkboxes are then set from the current sheet's
    ''' flags by child position.
    ''' </summary>
    Public Sub Carica_integrative(ByVal f As TreeView)
        Dim a As Object
        f.Nodes.Clear()
        ' A parent node such as KPREINT10 exists only when its phase is enabled. That is why the
        ' later check-setting blocks repeat the same ww.fasi test before looking the node up by
        ' key.
        If ww.fasi(1) Then
            f.Nodes.Add("KPREINT10", "Progetto preliminare")

            ' The order of the child nodes is what ties each one to a flag. For example, Nodes(2)
            ' "Relazione di indagine geotecnica" is paired with Inte_O1. Reordering these Add
            ' calls without changing the block below would check the wrong boxes.
            f.Nodes("KPREINT10").Nodes.Add("KPREINT11", "Piano econ./finanz. di massima")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT12", "Capitolato speciale prestazionale")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT13", "Relazione di indagine geotecnica")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT14", "Relazione di indagine idrogeologica")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT15", "Relazione di indagine idraulica")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT16", "Relazione di indagine sismica")
            f.Nodes("KPREINT10").Nodes.Add("KPREINT17", "Relazione di indagine archeologica")
        End If
        If ww.fasi(2) Then
            f.Nodes.Add("KPREINT20", "Progetto definitivo")
            f.Nodes("KPREINT20").Nodes.Add("KPREINT21", "Studio di inserimento urbanistico")
            f.Nodes("KPREINT20").Nodes.Add("KPREINT22", "Schema di contratto, capit.speciale d'appalto")

            f.Nodes("KPREINT20").Nodes.Add("KPREINT23", "Relazione di indagine geotecnica")
            f.Nodes("KPREINT20").Nodes.Add("KPREINT24", "Relazione di indagine idrologica")
            f.Nodes("KPREINT20").Nodes.Add("KPREINT25", "Relazione di indagine idraulica")
            f.Nodes("KPREINT20").Nodes.Add("KPREINT26", "Relazione di indagine sismica")

        End If
        If ww.fasi(3) Then
            f.Nodes.Add("KPREINT30", "Progetto esecutivo")
            f.Nodes("KPREINT30").Nodes.Add("KPREINT31", "Piano di manutenzione dell'opera")
        End If
        If ww.fasi(4) Then
            f.Nodes.Add("KPREINT40", "Direzione lavori")
            f.Nodes("KPREINT40").Nodes.Add("KPREINT41", "Controllo aggiornam. elaborati e manuali")
            f.Nodes("KPREINT40").Nodes.Add("KPREINT42", "Coordinamento e supervisione ufficio DL")
            f.Nodes("KPREINT40").Nodes.Add("KPREINT43", "Ufficio Direzione Lavori - 1 addetto")
            f.Nodes("KPREINT40").Nodes.Add("KPREINT44", "Ufficio Direzione Lavori - 2 addetti")
            f.Nodes("KPREINT40").Nodes.Add("KPREINT45", "Ufficio Direzione Lavori - 5 addetti")
        End If

        ' The current sheet is taken late-bound as Object, so the Inte_* flag names are resolved
        ' only at run time.
        a = ww.parcelle(ww.indice)
        If ww.fasi(1) Then
            f.Nodes("KPREINT10").ExpandAll()
            f.Nodes("KPREINT10").Nodes(0).Checked = a.Inte_M
            f.Nodes("KPREINT10").Nodes(1).Checked = a.Inte_N
            f.Nodes("KPREINT10").Nodes(2).Checked = a.Inte_O1
            f.Nodes("KPREINT10").Nodes(3).Checked = a.Inte_O2
            f.Nodes("KPREINT10").Nodes(4).Checked = a.Inte_O3
            f.Nodes("KPREINT10").Nodes(5).Checked = a.Inte_O4
            f.Nodes("KPREINT10").Nodes(6).Checked = a.Inte_O5
        End If
        If ww.fasi(2) Then
            f.Nodes("KPREINT20").ExpandAll()
            f.Nodes("KPREINT20").Nodes(0).Checked = a.Inte_P
            f.Nodes("KPREINT20").Nodes(1).Checked = a.Inte_Q
            f.Nodes("KPREINT20").Nodes(2).Checked = a.Inte_R1
            f.Nodes("KPREINT20").Nodes(3).Checked = a.Inte_R2
            f.Nodes("KPREINT20").Nodes(4).Checked = a.Inte_R3
            f.Nodes("KPREINT20").Nodes(5).Checked = a.Inte_R4
        End If
        If ww.fasi(3) Then
            f.Nodes("KPREINT30").ExpandAll()
            f.Nodes("KPREINT30").Nodes(0).Checked = a.Inte_S
        End If
        If ww.fasi(4) Then
            f.Nodes("KPREINT40").ExpandAll()
            f.Nodes("KPREINT40").Nodes(0).Checked = a.Inte_L2
            ' For sub-versions 2 and 3 on the sheet at index 0, Inte_L3 is set on the sheet itself
            ' and not only on the checkbox. Node 1, "Coordinamento e supervisione ufficio DL",
            ' therefore appears checked and the flag stays True afterwards.
            Select Case sotto_versione
                Case 2, 3
                    If ww.indice = 0 Then a.Inte_L3 = True
            End Select
            f.Nodes("KPREINT40").Nodes(1).Checked = a.Inte_L3
            f.Nodes("KPREINT40").Nodes(2).Checked = a.Inte_L4_1
            f.Nodes("KPREINT40").Nodes(3).Checked = a.Inte_L4_2
            f.Nodes("KPREINT40").Nodes(4).Checked = a.Inte_L4_5
        End If
        a = Nothing
    End Sub


    Public Sub Riporta_denominazione(s As String, d As String)
        s = Substr(Chr(13), " ", s)
        s = Substr(Chr(10), "", s)

    End Sub


    ''' <summary>
    ''' dove picks the target sheet: 2 selects frmPrint.foglio, and any other value selects the
    ''' frmTarifa preview document. dove is also passed to every DrawRow call.
    ''' </summary>
    Public Sub Scrivi_intestazione(ByVal dove As Integer, ByVal l As Object)
        Dim f As Object = frmTarifa.c1p.Document
        Select Case dove
            Case 2
                f = frmPrint.foglio
        End Select

        ' The handle is drawn only for the first sheet, only on target 1, and only when its
        ' OPE_OGGETTO item is inserted. And evaluates every operand, so
        ' parcelle(1).argomenti("OPE_OGGETTO") is read even when the first two tests fail.
        If (l.parcella_attiva = 1) And (dove = 1) And l.parcelle(1).argomenti("OPE_OGGETTO").inserito Then
            DrawHandle(1, 10, mmY(Y_foglio_attuale), Lavoro, "OPE_OGGETTO")
        End If

        ' Each client field is drawn only when it is not blank after Trim. The name is drawn under
        ' a "Committente:" label.
        If Trim(l.Cliente.denominazione) <> "" Then
            DrawRow(False, 1, dove, "Committente:", "", False)
            DrawRow(True, 0, dove, l.Cliente.denominazione, "", False)
        End If
        If Trim(l.Cliente.indirizzo) <> "" Then
            DrawRow(False, 1, dove, l.Cliente.indirizzo, "", False)
        End If
        If Trim(l.Cliente.fisco) <> "" Then
            DrawRow(False, 1, dove, l.Cliente.fisco, "", False)
        End If
        If Trim(l.Denominazione_lavoro) <> "" Then
            DrawRow(True, 1, dove, "DENOMINAZIONE DELL'OPERA:", "", False)
            DrawRow(False, 0, dove, l.Denominazione_lavoro, "", False)
            ' Builds Luogo_lavoro and stores it back on l. An empty city is replaced in l with a
            ' placeholder. For example, address "Via Roma 1", no city and province "MI" give "Via
            ' Roma 1, <luogo non specificato> (MI)".
            If l.indirizzo <> "" Then
                If l.città = "" Then l.città = "<luogo non specificato>"
                If l.provincia <> "" Then
                    l.Luogo_lavoro = l.indirizzo & ", " & l.città & " (" & l.provincia & ")"
                Else
                    If Lavoro.città <> "" Then
                        l.Luogo_lavoro = l.indirizzo & ", " & l.città
                    ElseIf Lavoro.indirizzo <> "" Then
                        l.Luogo_lavoro = ""
                    End If
                End If
                ' A location that trims down to a lone comma is cleared, so the check below draws
                ' no row for it.
                If Trim(l.luogo_lavoro) = "," Then l.luogo_lavoro = ""
            Else
                l.luogo_lavoro = ""

            End If

            If Trim(l.Luogo_lavoro) <> "" Then
                DrawRow(False, 1, dove, l.luogo_lavoro, "", False)
            End If
            ' The vbCrLf row adds blank space after the project block.
            DrawRow(False, 1, dove, vbCrLf, "", False)
        End If
        ' The total is drawn only when it is positive, followed by two blank lines. Format uses
        ' the current culture's separators, so under Italian settings 1234567.5 is shown as
        ' "1.234.567,50".
        If l.eImporto_delle_opere > 0 Then DrawRow(False, 1, dove, "Importo totale dell'opera: € " & Format(l.eImporto_delle_opere, "#,##0.00") & vbCrLf & vbCrLf, "", False)
    End Sub

End Module
