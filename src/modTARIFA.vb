Option Strict Off
Option Explicit On

Module modTARIFA
    '****************************************************************
    '*                       modTARIFA.BAS                          *
    '*           Attenzione: comune a TariffaW e Movimentaw!        *
    '*                                                              *
    '*  Contiene:                                                   *
    '*  per il lavoro a 32 bit under Win 95                         *
    '*  - costanti                                                  *
    '*  - tabelle varie                                             *
    '*  - file INI e REGISTRY                                       *
    '*                                                              *
    '*  attenzione: i tipi di operazioni sono solo riferiti         *
    '*  a Tariffa, verificare in Movimentaw!                        *
    '*                                                              *
    '****************************************************************
    'versione normale o oscurata
    '****************************************************************************************
    '*                   Variabili globali di necessita'                                    *
    '****************************************************************************************

    Public sotto_versione As Integer

    ''' <summary>
    ''' sotto_versione holds one of these six values. Intesta_sessione uses it to choose the title.
    ''' </summary>
    Public Const PRIVATI As Integer = 0
    Public Const CONSULTA_INGEGNERI As Integer = 1
    Public Const ORDINE_TORINO As Integer = 2
    Public Const PRIVATI_TORINO As Integer = 3
    Public Const NEUTRA As Integer = 4
    ''' <summary>
    ''' This constant has the same name as the enclosing namespace. In Intesta_sessione, Case
    ''' BELLANIX compares against this value 5.
    ''' </summary>
    Public Const BELLANIX As Integer = 5

    'contiene la voce evidenziata
    Public ev_riporto As Decimal


    '************************
    '*   Quadro economico   *
    '************************

    'identifica il tipo di parcella
    Public Const TIPO_PARCELLA As Integer = 0
    'o multiparcella
    Public Const TIPO_MULTIPARCELLA As Integer = 1
    'o cartella
    Public Const TIPO_CARTELLA As Integer = 2
    'o foglio di carta bianca
    Public Const TIPO_FOGLIO As Integer = 3
    'o un foglio wizard
    Public Const TIPO_WIZARD As Integer = 4

    ''' <summary>
    ''' Value 10 differs from every other TIPO_ value, and 5 to 9 stay free.
    ''' </summary>
    Public Const TIPO_BUCO As Integer = 10

    'parametro di chiamata di frmPrint
    Public Const suFRMTARIFA As Integer = 1
    ''' <summary>
    ''' The targets are numbered 1 to 5, and 0 is not one of them.
    ''' </summary>
    Public Const suFRMPRINT As Integer = 2
    Public Const suWORD As Integer = 3
    Public Const suEXCEL As Integer = 4
    Public Const suRTF As Integer = 5

    'destinazione del disegno (dove): foglio, stampa, word, corrispondenza, ponte RTF
    Public Const POSTARIFA As Integer = suFRMTARIFA
    Public Const POSPRINT As Integer = suFRMPRINT
    Public Const POSWORD As Integer = suWORD
    Public Const POSCORRI As Integer = suEXCEL
    Public Const POSPONTE As Integer = suRTF
    Public Enum TIPO_DOCUMENTO
        T_PARCELLA = 1
        T_CORR = 2
    End Enum

    'tipo del valore di una riga (DrawRow); 1 è euro
    Public Const DESCRI As Integer = 0
    Public Const EURO0 As Integer = 2
    Public Const INPER As Integer = 3
    Public Const DESCR0 As Integer = 4
    Public Const NEGEUR As Integer = 5
    Public Const NEGPER As Integer = 6
    Public Const PerC As Integer = 7

    'tipo di intervento (0 = nuova costruzione)
    Public Enum Tipo_art_sopra_soglia
        softw = 0
    End Enum
    Public temp As Integer


    'tipi di operazioni per ogni argomento
    'verificare che fra Tariffa e Movimenta siano uguali!!!


    '----------------------------------------------------
    '   argomento 0 (generico)
    '----------------------------------------------------
    Public OPE_OGGETTO As Byte
    ''' <summary>
    ''' These OPE_ numbers are Public Byte fields, not constants. They can change at run time, their
    ''' range is 0 to 255, and before they are assigned they all hold 0 and compare equal.
    ''' </summary>
    Public OPE_PUBBLICO As Byte
    'per le S.A. (vedi Fase 4)
    Public OPE_PRIVATO As Byte
    '----------------------------------------------------
    '   argomento 1 - levata misure
    '----------------------------------------------------
    Public OPE_MISURA As Byte
    '----------------------------------------------------
    '   argomento 2 - variante 146/51
    '----------------------------------------------------
    Public OPE_VARIANTI As Byte
    '----------------------------------------------------
    '   argomento 4 - giudiziali
    '----------------------------------------------------
    Public OPE_GIUDIZIALI As Byte
    '----------------------------------------------------
    '   argomento 5 - collaudi
    '----------------------------------------------------
    Public OPE_COLLAUDO As Byte
    '----------------------------------------------------
    '   argomento 6 - rilievi tecnici (es: impianti elettrici)
    '----------------------------------------------------
    Public OPE_TECNICO As Byte
    Public OPE_TECNICO_PRIVATO As Byte
    '----------------------------------------------------
    '   argomento 7 - Legge 10 Sicurezza
    '----------------------------------------------------
    Public OPE_494 As Byte
    '----------------------------------------------------
    '   argomento 8 - Rilievi specifici
    '----------------------------------------------------
    Public OPE_RILIEVO As Byte
    '----------------------------------------------------
    '   argomento 9 - Rilievi manufatti
    '----------------------------------------------------
    Public OPE_RILMAN As Byte
    '----------------------------------------------------
    '   argomento 10 - Studio impatto ambientale
    '----------------------------------------------------
    Public OPE_AMBIENTE As Byte
    '----------------------------------------------------
    '   argomento 11 - Frazionamenti
    '----------------------------------------------------
    Public OPE_ESPROPRIO As Byte
    '----------------------------------------------------
    '   argomento 12 - RDP
    '----------------------------------------------------
    Public OPE_RDP As Byte
    '----------------------------------------------------
    '   argomento 13 - Contabilita'
    '----------------------------------------------------
    Public OPE_SUPPORTO As Byte
    Public OPE_VACAZIONE As Byte
    '----------------------------------------------------
    '   argomento 14 - Attivita' varie
    '----------------------------------------------------
    Public OPE_DISCREZIONE As Byte

    '----------------------------------------------------
    '   argomento 20 - Wizard
    '----------------------------------------------------
    Public OPE_WIZ_PUBBLICO As Byte
    Public OPE_WIZ_ESTRAZIONE As Byte
    Public OPE_WIZ_TAB_FASI As Byte
    Public OPE_WIZ_OBIETTIVO As Byte
    Public OPE_WIZ_PROINT As Byte
    Public OPE_WIZ_PROURB As Byte
    Public OPE_WIZ_TORINO As Byte
    Public OPE_WIZ_VARIANTI As Byte
    Public OPE_WIZ_SCHEMA_BASE As Byte
    Public OPE_WIZ_CONTRIBUTI As Byte

    'Consulta Personale
    Public OPE_CPI As Byte


    '----------------------------------------------------
    '   argomento 0 (generico)
    '----------------------------------------------------
    Public URB_OGGETTO As Byte
    ''' <summary>
    ''' The URB_ row numbers below follow the same rule as the OPE_ fields: Byte, 0 to 255, and all
    ''' 0 until assigned.
    ''' </summary>
    Public URB_RIFERIMENTI As Byte
    Public URB_1A As Byte
    Public URB_1B As Byte
    Public URB_1C As Byte
    Public URB_1D As Byte
    Public URB_1D2 As Byte
    Public URB_2A As Byte
    Public URB_2B As Byte
    Public URB_SPESE As Byte
    Public URB_SPESE_DOC As Byte
    Public URB_SCONTO As Byte
    Public URB_4 As Byte
    Public URB_INARCASSA As Byte
    Public URB_IVA As Byte
    Public URB_RITENUTA As Byte
    Public URB_ISTAT As Byte

    ''' <summary>
    ''' Each prefix group (PRO_, VAR_, STA_ and the rest) lists the row numbers of one kind of
    ''' sheet. As Byte fields they share the same range and zero start.
    ''' </summary>
    Public PRO_OGGETTO As Byte
    Public PRO_RIFERIMENTI As Byte
    Public PRO_IMPORTO_DELLE_OPERE As Byte
    Public PRO_CLASSE_E_CATEGORIA As Byte
    Public PRO_ALIQUOTE_PARZIALI As Byte
    Public PRO_ALIQUOTE_INTEGRATIVE As Byte
    Public PRO_ART_17 As Byte   'maggiorazione
    Public PRO_ART_21 As Byte   'maggiorazione
    Public PRO_SOSPENSIONE_INCARICO As Byte   'sottrazione
    Public PRO_STRALCIO As Byte   'sottrazione
    Public PRO_URGENZA As Byte   'sottrazione
    Public PRO_IMPORTO_PARZIALE As Byte
    Public PRO_SPESE_DM2001 As Byte
    Public PRO_SPESE_DOC As Byte
    Public PRO_SCONTO As Byte
    Public PRO_4 As Byte
    Public PRO_INARCASSA As Byte
    Public PRO_IVA As Byte
    Public PRO_RITENUTA As Byte

    Public VAR_OGGETTO As Byte
    Public VAR_RIFERIMENTI As Byte
    Public VAR_IMPORTO_DELLE_OPERE As Byte
    Public VAR_VARIANTI As Byte
    Public VAR_CLASSE_E_CATEGORIA As Byte
    Public VAR_ALIQUOTE_PARZIALI As Byte
    Public VAR_ALIQUOTE_INTEGRATIVE As Byte
    Public VAR_ART_17 As Byte  'maggiorazione
    Public VAR_ART_21 As Byte   'maggiorazione
    Public VAR_SOSPENSIONE_INCARICO As Byte   'sottrazione
    Public VAR_STRALCIO As Byte   'sottrazione
    Public VAR_URGENZA As Byte   'sottrazione
    Public VAR_IMPORTO_PARZIALE As Byte
    Public VAR_SPESE_A_PERC As Byte
    Public VAR_SPESE_DOC As Byte
    Public VAR_SCONTO As Byte
    Public VAR_4 As Byte
    Public VAR_INARCASSA As Byte
    Public VAR_IVA As Byte
    Public VAR_RITENUTA As Byte

    Public STA_OGGETTO As Byte
    Public STA_RIFERIMENTI As Byte
    Public STA_IMPORTO_DELLE_OPERE As Byte
    Public STA_CLASSE_E_CATEGORIA As Byte
    Public STA_MAGGIORAZIONI As Byte
    Public STA_IMPORTO_PARZIALE As Byte
    Public STA_QUOTA_FISSA As Byte
    Public STA_SPESE_DM2001 As Byte
    Public STA_SPESE_L143 As Byte
    Public STA_SPESE_DOC As Byte
    Public STA_SCONTO As Byte
    Public STA_4 As Byte
    Public STA_INARCASSA As Byte
    Public STA_IVA As Byte
    Public STA_RITENUTA As Byte

    Public STP_OGGETTO As Byte
    Public STP_RIFERIMENTI As Byte
    Public STP_IMPORTO_DELLE_OPERE As Byte
    Public STP_CLASSE_E_CATEGORIA As Byte
    Public STP_MAGGIORAZIONI As Byte
    Public STP_IMPORTO_PARZIALE As Byte
    Public STP_QUOTA_FISSA As Byte
    Public STP_SPESE_DM2001 As Byte
    Public STP_SPESE_L143 As Byte
    Public STP_SPESE_DOC As Byte
    Public STP_SCONTO As Byte
    Public STP_4 As Byte
    Public STP_INARCASSA As Byte
    Public STP_IVA As Byte
    Public STP_RITENUTA As Byte

    Public SIC_OGGETTO As Byte
    Public SIC_RIFERIMENTI As Byte
    Public SIC_IMPORTO_DELLE_OPERE As Byte
    Public SIC_IMPORTO_PARZIALE As Byte
    Public SIC_CLASSE_E_CATEGORIA As Byte
    Public SIC_FASI As Byte
    Public SIC_INCREMENTI As Byte 'maggiorazioni
    Public SIC_MAGGIORAZIONI As Byte 'maggiorazioni
    Public SIC_SPESE_A_PERC As Byte
    Public SIC_SPESE_DOC As Byte
    Public SIC_SCONTO As Byte
    Public SIC_4 As Byte
    Public SIC_INARCASSA As Byte
    Public SIC_IVA As Byte
    Public SIC_RITENUTA As Byte

    Public COL_OGGETTO As Byte
    Public COL_RIFERIMENTI As Byte
    Public COL_IMPORTO_DELLE_OPERE As Byte
    Public COL_IMPORTO_PARZIALE As Byte
    Public COL_TIPO As Byte
    Public COL_MAGGIORAZIONI As Byte
    Public COL_SPESE_DM2001 As Byte
    Public COL_SPESE_L143 As Byte
    Public COL_SPESE_DOC As Byte
    Public COL_SCONTO As Byte
    Public COL_4 As Byte
    Public COL_INARCASSA As Byte
    Public COL_IVA As Byte
    Public COL_RITENUTA As Byte

    Public RDP_OGGETTO As Byte
    Public RDP_RIFERIMENTI As Byte
    Public RDP_IMPORTO_DELLE_OPERE As Byte
    Public RDP_QUOTA As Byte
    Public RDP_ALIQUOTE_PARZIALI As Byte
    Public RDP_4P As Byte
    Public RDP_INARCASSA As Byte
    Public RDP_IVA As Byte
    Public RDP_RITENUTA As Byte


    Public SUP_OGGETTO As Byte
    Public SUP_RIFERIMENTI As Byte
    Public SUP_IMPORTO_DELLE_OPERE As Byte
    Public SUP_CLASSE_E_CATEGORIA As Byte
    Public SUP_ALIQUOTE_PARZIALI As Byte
    Public SUP_SPESE_A_PERC As Byte
    Public SUP_SPESE_DOC As Byte
    Public SUP_SCONTO As Byte
    Public SUP_4 As Byte
    Public SUP_INARCASSA As Byte
    Public SUP_IVA As Byte
    Public SUP_RITENUTA As Byte

    Public PRI_OGGETTO As Byte
    Public PRI_RIFERIMENTI As Byte
    Public PRI_IMPORTO_DELLE_OPERE As Byte
    Public PRI_IMPORTO_PARZIALE As Byte
    Public PRI_CLASSE_E_CATEGORIA As Byte
    Public PRI_PRESTAZIONI_PARZIALI As Byte
    Public PRI_INCARICO_PARZIALE As Byte
    Public PRI_ART_17 As Byte ' maggiorazioni
    Public PRI_ART_21 As Byte ' maggiorazioni
    Public PRI_STRALCIO As Byte 'sottrazione
    Public PRI_SCONTO As Byte
    Public PRI_URGENZA As Byte 'sottrazione
    Public PRI_SPESE_L143 As Byte
    Public PRI_SPESE_DOC As Byte
    Public PRI_4 As Byte
    Public PRI_INARCASSA As Byte
    Public PRI_IVA As Byte
    Public PRI_RITENUTA As Byte

    Public GIU_OGGETTO As Byte
    Public GIU_RIFERIMENTI As Byte
    Public GIU_IMPORTO_DELLE_OPERE As Byte
    Public GIU_IMPORTO_PARZIALE As Byte
    Public GIU_CATEGORIA As Byte
    Public GIU_COMPLESSITA As Byte
    Public GIU_PREST01 As Byte
    Public GIU_PREST02 As Byte
    Public GIU_PREST03 As Byte
    Public GIU_PREST04 As Byte
    Public GIU_PREST05 As Byte
    Public GIU_PREST06 As Byte
    Public GIU_PREST07 As Byte
    Public GIU_PREST08 As Byte
    Public GIU_PREST09 As Byte
    Public GIU_PREST10 As Byte
    Public GIU_PREST11 As Byte
    Public GIU_PREST12 As Byte
    Public GIU_SPESE_DOC As Byte
    Public GIU_4 As Byte
    Public GIU_INARCASSA As Byte
    Public GIU_IVA As Byte
    Public GIU_RITENUTA As Byte

    Public MIS_OGGETTO As Byte
    Public MIS_RIFERIMENTI As Byte
    Public MIS_IMPORTO_DELLE_OPERE As Byte
    Public MIS_IMPORTO_PARZIALE As Byte
    Public MIS_TIPO_OPERE As Byte
    Public MIS_SPESE_DM2001 As Byte
    Public MIS_SPESE_L143 As Byte
    Public MIS_SPESE_DOC As Byte
    Public MIS_SCONTO As Byte
    Public MIS_4 As Byte
    Public MIS_INARCASSA As Byte
    Public MIS_IVA As Byte
    Public MIS_RITENUTA As Byte

    Public ESP_OGGETTO As Byte
    Public ESP_RIFERIMENTI As Byte
    Public ESP_ELEMENTI As Byte
    Public ESP_SPESE_DOC As Byte
    Public ESP_SCONTO As Byte
    Public ESP_4 As Byte
    Public ESP_INARCASSA As Byte
    Public ESP_IVA As Byte
    Public ESP_RITENUTA As Byte


    Public SIA_OGGETTO As Byte
    Public SIA_RIFERIMENTI As Byte
    Public SIA_IMPORTO_DELLE_OPERE As Byte
    Public SIA_TIPO As Byte
    Public SIA_COEFFICIENTI As Byte
    Public SIA_SPESE_A_PERC As Byte
    Public SIA_SPESE_DOC As Byte
    Public SIA_SCONTO As Byte
    Public SIA_4 As Byte
    Public SIA_INARCASSA As Byte
    Public SIA_IVA As Byte
    Public SIA_RITENUTA As Byte


    Public RIL_OGGETTO As Byte
    Public RIL_RIFERIMENTI As Byte
    Public RIL_CARATTERI As Byte
    Public RIL_PROFILI As Byte
    Public RIL_SPESE_DOC As Byte
    Public RIL_SCONTO As Byte
    Public RIL_4P As Byte
    Public RIL_INARCASSA As Byte
    Public RIL_IVA As Byte
    Public RIL_RITENUTA As Byte

    Public MAN_OGGETTO As Byte
    Public MAN_RIFERIMENTI As Byte
    Public MAN_PIANTE As Byte
    Public MAN_SPESE_DOC As Byte
    Public MAN_SCONTO As Byte
    Public MAN_4 As Byte
    Public MAN_INARCASSA As Byte
    Public MAN_IVA As Byte
    Public MAN_RITENUTA As Byte

    Public DIS_OGGETTO As Byte
    Public DIS_RIFERIMENTI As Byte
    Public DIS_TIPO As Byte
    Public DIS_IMPORTO_DELLE_PRESTAZIONI As Byte
    Public DIS_4 As Byte
    Public DIS_INARCASSA As Byte
    Public DIS_IVA As Byte
    Public DIS_RITENUTA As Byte

    Public VAC_OGGETTO As Byte
    Public VAC_RIFERIMENTI As Byte
    Public VAC_TIPO As Byte
    Public VAC_SPESE_VAC As Byte
    Public VAC_4 As Byte
    Public VAC_INARCASSA As Byte
    Public VAC_IVA As Byte
    Public VAC_RITENUTA As Byte

    Public CPI_OGGETTO As Byte
    Public CPI_RIFERIMENTI As Byte
    Public CPI_TIPO As Byte
    Public CPI_superficie As Byte
    Public CPI_ATTIVITA As Byte
    Public CPI_ISTAT As Byte
    Public CPI_4 As Byte
    Public CPI_INARCASSA As Byte
    Public CPI_IVA As Byte
    Public CPI_RITENUTA As Byte

    'variabili di quadro economico
    Public QE_iva4 As Decimal         'categoria areree scoperte
    ''' <summary>
    ''' Each QE_ amount is followed by its "e" counterpart with VAT. All of them are Decimal, so
    ''' sums of these amounts carry no binary rounding error. Nothing in this module assigns them.
    ''' </summary>
    Public QE_eiva4 As Decimal        'importo ivato
    Public QE_iva10 As Decimal        'categoria edilizia
    Public QE_eiva10 As Decimal        'importo ivato
    Public QE_iva20 As Decimal        'categoria impianti e strutture
    Public QE_eiva20 As Decimal       'importo ivato
    Public QE_sic As Decimal          'categoria sicurezza
    Public QE_esic As Decimal         'importo ivato
    Public QE_out As Decimal          'categoria escluse
    Public QE_eout As Decimal         'importo ivato
    Public obiettivo As Decimal
    Public eobiettivo As Decimal
    Public QE_all As Decimal       'importo allegato h parere VII
    Public QE_eall As Decimal      'importo ivato
    Public QE_imp As Decimal       'importo opere impianti inclusi
    Public QE_eimp As Decimal      'importo opere impianti ivato
    Public QE_acq As Decimal       'acquisizioni
    Public QE_eacq As Decimal      'acquisizioni ivato
    Public QE_com As Decimal      'commessa collaudo
    Public QE_ecom As Decimal      'commessa collaudo ivato
    Public QE_ass As Decimal      'assistenza collaudo
    Public QE_eass As Decimal      'assistenza collaudo ivato
    Public QE_pub As Decimal      'acc pubblico
    Public QE_epub As Decimal      'acc pubblico ivato
    Public QE_acc As Decimal       'accatastamento
    Public QE_eacc As Decimal      'accatastamento ivato
    Public QE_fac1 As Decimal       'urb supplementi 098
    Public QE_efac1 As Decimal      'supplementi ivati
    Public QE_fac2 As Decimal       'urb supplementi 2000
    Public QE_efac2 As Decimal      'supplementi ivati
    Public QE_txt1 As String       'voci varie di quadro economico
    Public QE_txt2 As String

    'MODIFICA del 2002
    Public Risposta As Boolean
    Public sto_leggendo_in_XML As Boolean

    'funzione per ottenere una doppia spaziatura
    'dopo la prima parola di un testo (vedi amministrazioni ed enti)
    Public Function doppio_spazio(ByVal t As String) As Object
        ' Pads the first word so the rest of the text starts at the seventh character, e.g. "ABC
        ' def" becomes "ABC" + three spaces + "def". Text with no space, or whose first word has
        ' five or more characters, is returned unchanged. Only the first space counts, and a
        ' leading space gives six spaces before the rest. The result is an Object holding a
        ' String.
        Dim p As Integer
        p = InStr(t, " ")
        doppio_spazio = t
        If p = 0 Then Exit Function
        If p < 6 Then
            ' The space count 6 - p + 1 plus the p - 1 characters of the first word always totals
            ' six characters: for p = 4, that is 3 letters + 3 spaces.
            doppio_spazio = Left(t, p - 1) & Space(6 - p + 1) & Mid(t, p + 1)
        End If
    End Function

    '****************************************************************************************
    '* Funzione di arrotondamento a 4 decimali riservata agli squadri perche' con 3 o 2
    '* questa applicazione fa perdere decine di migliaia di lire
    '* es. 0.523 - 0.001 "fix" = 0.523 + 0.001 = 0.523 = 0.523
    '* es. 0.5235 - 0.0001 "fix" = 0.5235 + 0.0001 = 0.5236 = 0.5236 = 0.5235
    '* es. 0.52351 - 0.00001 "fix" = 0.52351 + 0.00001 = 0.52352 = 0.52352 = 0.5235
    '* es. 0.523512 - 0.000001 "fix" = 0.523512 + 0.000001 = 0.523513 = 0.523513 = 0.52351
    '***********************
    Public Function Quattro(ByVal p As Double) As Double

        'arrotondamento
        Quattro = Fix((p + 0.00005) * 10000) / 10000

    End Function
    ''' <summary>
    ''' These arrays use indices 1 to 26 and leave index 0 at 0. They hold 0 until Carica_tabelle
    ''' fills them.
    ''' </summary>
    Public n(26) As Double, q(26) As Double, X3(26) As Double
    Public Scaglioni(26) As Double

    '****************************************************************************************
    '* Definizione delle aliquote e tabella per il calcolo delle parcelle                   *
    '****************************************************************************************
    Public b(11, 12) As Double
    ''' <summary>
    ''' Upper bounds are inclusive, so B1 has rows 0 to 17 and columns 0 to 12. Only rows 1 to 17
    ''' and columns 1 to 12 are filled.
    ''' </summary>
    Public B1(17, 12) As Double
    ''' <summary>
    ''' B2 and B4 use column 0 for data, so their column ranges start at 0.
    ''' </summary>
    Public B2(5, 13) As Double
    Public B4(17, 2) As Double
    Public B6(6) As Double
    Public c(20, 3) As Double
    ''' <summary>
    ''' Tabella_importi has room for index 29, but only 1 to 28 are filled.
    ''' </summary>
    Public Tabella_importi(29) As Double
    ''' <summary>
    ''' Tabella_A has the same 29 columns as the bound of Tabella_importi.
    ''' </summary>
    Public Tabella_A(26, 29) As Double
    ''' <summary>
    ''' Tabella_B has its first index 1 to 10 (row) and its second 1 to 10 (zone), and each zone
    ''' column totals 1.00.
    ''' </summary>
    Public Tabella_B(10, 10) As Double

    '****************************************************************************************
    '* Riepilogo delle prestazioni per la stampa                                            *
    '****************************************************************************************
    Public Riepilogo As New Collection

    '****************************************************************************************
    '* Routine di caricamento delle costanti per il calcolo della parcella in tabelle       *
    '****************************************************************************************
    Public Sub Carica_tabelle()
        ' Carica_tabelle must run before anything reads these arrays, because until then every
        ' element is 0. It only assigns literals, so running it again writes the same values.
        ' Index 0 stays 0 everywhere except the second index of B2 and B4, which holds data.
        Dim i As Integer, j As Integer
        'tabella: P = C X^n
        'potenze di x
        n(1) = -0.362475797
        ' All 26 exponents n are negative, between -0.452 and -0.295. Index k must point at the
        ' same entry in n, q, X3 and Scaglioni, so an entry is added or removed in all four
        ' together.
        n(2) = -0.348087186
        n(3) = -0.380099837
        n(4) = -0.389989558
        n(5) = -0.404028835
        n(6) = -0.384364863
        n(7) = -0.403538467
        n(8) = -0.400979213
        n(9) = -0.403915538
        n(10) = -0.447571561
        n(11) = -0.411007347
        n(12) = -0.404084946
        n(13) = -0.400978556
        n(14) = -0.341545259
        n(15) = -0.357907439
        n(16) = -0.348185613
        n(17) = -0.451353518
        n(18) = -0.295271914
        n(19) = -0.330735265
        n(20) = -0.331162187
        n(21) = -0.305298293
        n(22) = -0.322882079
        n(23) = -0.368145778
        n(24) = -0.380316864
        n(25) = -0.37262385
        n(26) = -0.373055082
        'coefficienti Q, quelli che moltiplicano x
        q(1) = 3.796119632
        ' All q values are positive, between 3.03 and 4.72, and each one pairs with the n of the
        ' same index.
        q(2) = 3.756586012
        q(3) = 4.129804521
        q(4) = 4.32965606
        q(5) = 4.555142495
        q(6) = 4.068245092
        q(7) = 4.340653828
        q(8) = 4.087647772
        q(9) = 4.198259504
        q(10) = 4.719930875
        q(11) = 4.315359685
        q(12) = 4.291209646
        q(13) = 4.388670541
        q(14) = 3.677382095
        q(15) = 3.73404152
        q(16) = 3.556524445
        q(17) = 4.494862399
        q(18) = 3.03883896
        q(19) = 3.575655954
        q(20) = 3.353747178
        q(21) = 3.204618336
        q(22) = 3.450208659
        q(23) = 3.857138585
        q(24) = 3.853916919
        q(25) = 4.024535343
        q(26) = 4.102953975
        'parametro delle varianti
        X3(1) = 2.3301
        ' X3 values range from 1.7151 to 4.806. Entries with equal values, such as X3(3), X3(7)
        ' and X3(14), are still separate, so changing one leaves the others as they are.
        X3(2) = 2.7961
        X3(3) = 2.9689
        X3(4) = 3.6743
        X3(5) = 4.806
        X3(6) = 2.5425
        X3(7) = 2.9689
        X3(8) = 1.7658
        X3(9) = 2.1193
        X3(10) = 2.403
        X3(11) = 2.3301
        X3(12) = 2.6138
        X3(13) = 3.5316
        X3(14) = 2.9689
        X3(15) = 2.2603
        X3(16) = 1.9085    '1.9094
        X3(17) = 2
        X3(18) = 2.1335
        X3(19) = 3.0655
        X3(20) = 1.8197
        X3(21) = 2.4411
        X3(22) = 2.7866
        X3(23) = 2.3316
        X3(24) = 1.7151
        X3(25) = 3.0703
        X3(26) = 3.6394
        'tabella B generale
        Scaglioni(1) = 50000000
        ' The bounds rise strictly from 50000000 to 100000000000. A search for the first bound
        ' above an amount depends on that order. The largest bound is far below 2^53, so every one
        ' is an exact Double.
        Scaglioni(2) = 100000000
        Scaglioni(3) = 150000000
        Scaglioni(4) = 200000000#
        Scaglioni(5) = 250000000#
        Scaglioni(6) = 300000000#
        Scaglioni(7) = 400000000#
        Scaglioni(8) = 500000000#
        Scaglioni(9) = 600000000#
        Scaglioni(10) = 700000000#
        Scaglioni(11) = 800000000#
        Scaglioni(12) = 900000000#
        Scaglioni(13) = 1000000000#
        Scaglioni(14) = 1500000000#
        Scaglioni(15) = 2000000000#
        Scaglioni(16) = 3000000000#
        Scaglioni(17) = 4000000000#
        Scaglioni(18) = 5000000000#
        Scaglioni(19) = 10000000000#
        Scaglioni(20) = 15000000000#
        Scaglioni(21) = 20000000000#
        Scaglioni(22) = 30000000000#
        Scaglioni(23) = 40000000000#
        Scaglioni(24) = 50000000000#
        Scaglioni(25) = 70000000000#
        Scaglioni(26) = 100000000000#

        '****************************************************************************************
        '* Routine di caricamento delle costanti per il calcolo della parcella in tabelle       *
        'gli indici sono invertiti B(i,j) significa j sulle righe e i sulle colonne per X(i,j)!
        '****************************************************************************************
        'categoria 1
        b(1, 1) = 0.09
        ' For every second index j, the eleven values b(1, j) to b(11, j) add up to 1.00. For j =
        ' 1: 0.09 + 0.01 + 0.23 + 0.01 + 0.07 + 0.05 + 0.13 + 0.04 + 0.02 + 0.32 + 0.03 = 1.00.
        ' All twelve columns keep this total, so a change to one value needs an equal and opposite
        ' change elsewhere in the same column.
        b(1, 2) = 0.1
        b(1, 3) = 0.07
        b(1, 4) = 0.07
        b(1, 5) = 0.11
        b(1, 6) = 0.11
        b(1, 7) = 0.07
        b(1, 8) = 0.11
        b(1, 9) = 0.08
        b(1, 10) = 0.07
        b(1, 11) = 0.07
        b(1, 12) = 0.1
        'categoria 2
        b(2, 1) = 0.01
        ' Category 2 holds 0.01 in every column, so its share does not depend on the column.
        b(2, 2) = 0.01
        b(2, 3) = 0.01
        b(2, 4) = 0.01
        b(2, 5) = 0.01
        b(2, 6) = 0.01
        b(2, 7) = 0.01
        b(2, 8) = 0.01
        b(2, 9) = 0.01
        b(2, 10) = 0.01
        b(2, 11) = 0.01
        b(2, 12) = 0.01
        'categoria 3
        b(3, 1) = 0.23
        b(3, 2) = 0.27
        b(3, 3) = 0.16
        b(3, 4) = 0.16
        b(3, 5) = 0.26
        b(3, 6) = 0.16
        b(3, 7) = 0.2
        b(3, 8) = 0.22
        b(3, 9) = 0.22
        b(3, 10) = 0.2
        b(3, 11) = 0.15
        b(3, 12) = 0.24
        'categoria 4
        b(4, 1) = 0.01
        b(4, 2) = 0.01
        b(4, 3) = 0.01
        b(4, 4) = 0.01
        b(4, 5) = 0.01
        b(4, 6) = 0.02
        b(4, 7) = 0.01
        b(4, 8) = 0.01
        b(4, 9) = 0.01
        b(4, 10) = 0.01
        b(4, 11) = 0.02
        b(4, 12) = 0.01
        'categoria 5
        b(5, 1) = 0.07
        b(5, 2) = 0.07
        b(5, 3) = 0.04
        b(5, 4) = 0.04
        b(5, 5) = 0.07
        b(5, 6) = 0.08
        b(5, 7) = 0.06
        b(5, 8) = 0.04
        b(5, 9) = 0.06
        b(5, 10) = 0.05
        b(5, 11) = 0.06
        b(5, 12) = 0.06
        'categoria 6
        b(6, 1) = 0.05
        b(6, 2) = 0.06
        b(6, 3) = 0.16
        b(6, 4) = 0.16
        b(6, 5) = 0.04
        b(6, 6) = 0.15
        b(6, 7) = 0.04
        b(6, 8) = 0.06
        b(6, 9) = 0.04
        b(6, 10) = 0.04
        b(6, 11) = 0.1
        b(6, 12) = 0.06
        'categoria 7
        b(7, 1) = 0.13
        b(7, 2) = 0.15
        b(7, 3) = 0.05
        b(7, 4) = 0.05
        b(7, 5) = 0.1
        b(7, 6) = 0.05
        b(7, 7) = 0.06
        b(7, 8) = 0.1
        b(7, 9) = 0.08
        b(7, 10) = 0.07
        b(7, 11) = 0.05
        b(7, 12) = 0.12
        'categoria 8
        b(8, 1) = 0.04
        b(8, 2) = 0.04
        b(8, 3) = 0.04
        b(8, 4) = 0.04
        b(8, 5) = 0.03
        b(8, 6) = 0.05
        b(8, 7) = 0.03
        b(8, 8) = 0.03
        b(8, 9) = 0.03
        b(8, 10) = 0.03
        b(8, 11) = 0.06
        b(8, 12) = 0.03
        'categoria 9
        b(9, 1) = 0.02
        b(9, 2) = 0.02
        b(9, 3) = 0.01
        b(9, 4) = 0.01
        b(9, 5) = 0.02
        b(9, 6) = 0.02
        b(9, 7) = 0.02
        b(9, 8) = 0.02
        b(9, 9) = 0.02
        b(9, 10) = 0.02
        b(9, 11) = 0.03
        b(9, 12) = 0.02
        'categoria 10 (escluse)
        b(10, 1) = 0.32
        b(10, 2) = 0.24
        b(10, 3) = 0.42
        b(10, 4) = 0.42
        b(10, 5) = 0.32
        b(10, 6) = 0.32
        b(10, 7) = 0.45
        b(10, 8) = 0.38
        b(10, 9) = 0.42
        b(10, 10) = 0.45
        b(10, 11) = 0.42
        b(10, 12) = 0.32
        'categoria 11
        b(11, 1) = 0.03
        b(11, 2) = 0.03
        b(11, 3) = 0.03
        b(11, 4) = 0.03
        b(11, 5) = 0.03
        b(11, 6) = 0.03
        b(11, 7) = 0.05
        b(11, 8) = 0.02
        b(11, 9) = 0.03
        b(11, 10) = 0.05
        b(11, 11) = 0.03
        b(11, 12) = 0.03
        '************************************************************************************
        '* Aliquote per collaudi statici/impianti
        '************************************************************************************
        'edilizia
        B1(1, 1) = 0.03
        ' B1 has seventeen rows and twelve columns, the same column count as b, with values from
        ' 0.01 to 0.1. Most rows are constant across the columns. Rows 8, 9 and 14 change with the
        ' column, e.g. B1(8, 1) = 0.03 but B1(8, 5) = 0.01.
        B1(1, 2) = 0.03
        B1(1, 3) = 0.03
        B1(1, 4) = 0.03
        B1(1, 5) = 0.03
        B1(1, 6) = 0.03
        B1(1, 7) = 0.03
        B1(1, 8) = 0.03
        B1(1, 9) = 0.03
        B1(1, 10) = 0.03
        B1(1, 11) = 0.03
        B1(1, 12) = 0.03
        'gas
        B1(2, 1) = 0.07
        B1(2, 2) = 0.07
        B1(2, 3) = 0.07
        B1(2, 4) = 0.07
        B1(2, 5) = 0.07
        B1(2, 6) = 0.07
        B1(2, 7) = 0.07
        B1(2, 8) = 0.07
        B1(2, 9) = 0.07
        B1(2, 10) = 0.07
        B1(2, 11) = 0.07
        B1(2, 12) = 0.07
        'igienico sanitario
        B1(3, 1) = 0.03
        B1(3, 2) = 0.03
        B1(3, 3) = 0.03
        B1(3, 4) = 0.03
        B1(3, 5) = 0.03
        B1(3, 6) = 0.03
        B1(3, 7) = 0.03
        B1(3, 8) = 0.03
        B1(3, 9) = 0.03
        B1(3, 10) = 0.03
        B1(3, 11) = 0.03
        B1(3, 12) = 0.03
        'movimento terra
        B1(4, 1) = 0.015
        B1(4, 2) = 0.015
        B1(4, 3) = 0.015
        B1(4, 4) = 0.015
        B1(4, 5) = 0.015
        B1(4, 6) = 0.015
        B1(4, 7) = 0.015
        B1(4, 8) = 0.015
        B1(4, 9) = 0.015
        B1(4, 10) = 0.015
        B1(4, 11) = 0.015
        B1(4, 12) = 0.015
        'organocinez
        B1(5, 1) = 0.015
        B1(5, 2) = 0.015
        B1(5, 3) = 0.015
        B1(5, 4) = 0.015
        B1(5, 5) = 0.015
        B1(5, 6) = 0.015
        B1(5, 7) = 0.015
        B1(5, 8) = 0.015
        B1(5, 9) = 0.015
        B1(5, 10) = 0.015
        B1(5, 11) = 0.015
        B1(5, 12) = 0.015
        'mattre ostacolo
        B1(6, 1) = 0.015
        B1(6, 2) = 0.015
        B1(6, 3) = 0.015
        B1(6, 4) = 0.015
        B1(6, 5) = 0.015
        B1(6, 6) = 0.015
        B1(6, 7) = 0.015
        B1(6, 8) = 0.015
        B1(6, 9) = 0.015
        B1(6, 10) = 0.015
        B1(6, 11) = 0.015
        B1(6, 12) = 0.015
        'pratiche di prevenzione incendi
        B1(7, 1) = 0.015
        B1(7, 2) = 0.015
        B1(7, 3) = 0.015
        B1(7, 4) = 0.015
        B1(7, 5) = 0.015
        B1(7, 6) = 0.015
        B1(7, 7) = 0.015
        B1(7, 8) = 0.015
        B1(7, 9) = 0.015
        B1(7, 10) = 0.015
        B1(7, 11) = 0.015
        B1(7, 12) = 0.015
        'ascensori
        B1(8, 1) = 0.03
        B1(8, 2) = 0.03
        B1(8, 3) = 0.03
        B1(8, 4) = 0.03
        B1(8, 5) = 0.01
        B1(8, 6) = 0.01
        B1(8, 7) = 0.01
        B1(8, 8) = 0.01
        B1(8, 9) = 0.03
        B1(8, 10) = 0.01
        B1(8, 11) = 0.01
        B1(8, 12) = 0.03
        'elettrici e audiovisivi
        B1(9, 1) = 0.07
        B1(9, 2) = 0.07
        B1(9, 3) = 0.07
        B1(9, 4) = 0.07
        B1(9, 5) = 0.08
        B1(9, 6) = 0.08
        B1(9, 7) = 0.08
        B1(9, 8) = 0.07
        B1(9, 9) = 0.07
        B1(9, 10) = 0.07
        B1(9, 11) = 0.07
        B1(9, 12) = 0.07
        'rilievo espropriativo elettrodotti
        B1(10, 1) = 0.06
        B1(10, 2) = 0.06
        B1(10, 3) = 0.06
        B1(10, 4) = 0.06
        B1(10, 5) = 0.06
        B1(10, 6) = 0.06
        B1(10, 7) = 0.06
        B1(10, 8) = 0.06
        B1(10, 9) = 0.06
        B1(10, 10) = 0.06
        B1(10, 11) = 0.06
        B1(10, 12) = 0.06
        'urbanistiche e paesaggistiche
        B1(11, 1) = 0.03
        B1(11, 2) = 0.03
        B1(11, 3) = 0.03
        B1(11, 4) = 0.03
        B1(11, 5) = 0.03
        B1(11, 6) = 0.03
        B1(11, 7) = 0.03
        B1(11, 8) = 0.03
        B1(11, 9) = 0.03
        B1(11, 10) = 0.03
        B1(11, 11) = 0.03
        B1(11, 12) = 0.03
        'collaudo acustico
        B1(12, 1) = 0.03
        B1(12, 2) = 0.03
        B1(12, 3) = 0.03
        B1(12, 4) = 0.03
        B1(12, 5) = 0.03
        B1(12, 6) = 0.03
        B1(12, 7) = 0.03
        B1(12, 8) = 0.03
        B1(12, 9) = 0.03
        B1(12, 10) = 0.03
        B1(12, 11) = 0.03
        B1(12, 12) = 0.03
        'antincendio
        B1(13, 1) = 0.03
        B1(13, 2) = 0.03
        B1(13, 3) = 0.03
        B1(13, 4) = 0.03
        B1(13, 5) = 0.03
        B1(13, 6) = 0.03
        B1(13, 7) = 0.03
        B1(13, 8) = 0.03
        B1(13, 9) = 0.03
        B1(13, 10) = 0.03
        B1(13, 11) = 0.03
        B1(13, 12) = 0.03
        'termico
        B1(14, 1) = 0.02
        B1(14, 2) = 0.02
        B1(14, 3) = 0.02
        B1(14, 4) = 0.02
        B1(14, 5) = 0.03
        B1(14, 6) = 0.03
        B1(14, 7) = 0.02
        B1(14, 8) = 0.03
        B1(14, 9) = 0.03
        B1(14, 10) = 0.02
        B1(14, 11) = 0.02
        B1(14, 12) = 0.03
        'gruistica
        B1(15, 1) = 0.02
        B1(15, 2) = 0.02
        B1(15, 3) = 0.02
        B1(15, 4) = 0.02
        B1(15, 5) = 0.02
        B1(15, 6) = 0.02
        B1(15, 7) = 0.02
        B1(15, 8) = 0.02
        B1(15, 9) = 0.02
        B1(15, 10) = 0.02
        B1(15, 11) = 0.02
        B1(15, 12) = 0.02
        'traffico e trasporti
        B1(16, 1) = 0.02
        B1(16, 2) = 0.02
        B1(16, 3) = 0.02
        B1(16, 4) = 0.02
        B1(16, 5) = 0.02
        B1(16, 6) = 0.02
        B1(16, 7) = 0.02
        B1(16, 8) = 0.02
        B1(16, 9) = 0.02
        B1(16, 10) = 0.02
        B1(16, 11) = 0.02
        B1(16, 12) = 0.02
        'patrimonio storico archeologico
        B1(17, 1) = 0.1
        B1(17, 2) = 0.1
        B1(17, 3) = 0.1
        B1(17, 4) = 0.1
        B1(17, 5) = 0.1
        B1(17, 6) = 0.1
        B1(17, 7) = 0.1
        B1(17, 8) = 0.1
        B1(17, 9) = 0.1
        B1(17, 10) = 0.1
        B1(17, 11) = 0.1
        B1(17, 12) = 0.1

        '************************************************************************************
        '*   Parcelle dei tecnici di parte varie 2000/2001
        '************************************************************************************
        'upr  25 011.00
        B2(1, 0) = 0.02
        ' Unlike most tables here, B2 stores data at second index 0, so a loop over its columns
        ' must start at 0. Rows run from 1 to 5.
        B2(2, 0) = 0.0325
        B2(3, 0) = 0.0175
        B2(4, 0) = 0.15
        B2(5, 0) = 0.25
        'spese addizionali
        B2(1, 1) = 0
        ' Columns 1 to 3 are nonzero only for rows 4 and 5: 15 and 15 in column 1, 25 and 15 for
        ' row 5 in columns 2 and 3.
        B2(2, 1) = 0
        B2(3, 1) = 0
        B2(4, 1) = 15
        B2(5, 1) = 15
        'spese allegato H
        B2(1, 2) = 0
        B2(2, 2) = 0
        B2(3, 2) = 0
        B2(4, 2) = 0
        B2(5, 2) = 25
        'spese campionamento
        B2(1, 3) = 0
        B2(2, 3) = 0
        B2(3, 3) = 0
        B2(4, 3) = 0
        B2(5, 3) = 15
        'prestazioni principali
        B2(1, 4) = 5
        ' Columns 4 to 13 hold 5 for all five rows.
        B2(2, 4) = 5
        B2(3, 4) = 5
        B2(4, 4) = 5
        B2(5, 4) = 5
        B2(1, 5) = 5
        B2(2, 5) = 5
        B2(3, 5) = 5
        B2(4, 5) = 5
        B2(5, 5) = 5
        B2(1, 6) = 5
        B2(2, 6) = 5
        B2(3, 6) = 5
        B2(4, 6) = 5
        B2(5, 6) = 5
        B2(1, 7) = 5
        B2(2, 7) = 5
        B2(3, 7) = 5
        B2(4, 7) = 5
        B2(5, 7) = 5
        B2(1, 8) = 5
        B2(2, 8) = 5
        B2(3, 8) = 5
        B2(4, 8) = 5
        B2(5, 8) = 5
        B2(1, 9) = 5
        B2(2, 9) = 5
        B2(3, 9) = 5
        B2(4, 9) = 5
        B2(5, 9) = 5
        B2(1, 10) = 5
        B2(2, 10) = 5
        B2(3, 10) = 5
        B2(4, 10) = 5
        B2(5, 10) = 5
        B2(1, 11) = 5
        B2(2, 11) = 5
        B2(3, 11) = 5
        B2(4, 11) = 5
        B2(5, 11) = 5
        B2(1, 12) = 5
        B2(2, 12) = 5
        B2(3, 12) = 5
        B2(4, 12) = 5
        B2(5, 12) = 5
        B2(1, 13) = 5
        B2(2, 13) = 5
        B2(3, 13) = 5
        B2(4, 13) = 5
        B2(5, 13) = 5

        '************************************************************************************
        '*   Tabella degli onorari minimi del geometra nel ******************
        '************************************************************************************
        'l'indice rappresenta i numeri d'ordine della tabella del geometra
        B6(1) = 30
        ' Only indices 1 to 6 are set, and index 0 stays 0.
        B6(2) = 15
        B6(3) = 10
        B6(4) = 5
        B6(5) = 10
        B6(6) = 30

        '************************************************************************************
        '* Riepilogo delle prestazioni per la stampa
        '************************************************************************************
        'faccio questa operazione in una variabile unica
        Tabella_importi(1) = 250
        ' The amounts rise from 250 at index 1 to 5000000 at index 28. Index 29 is not assigned
        ' and stays 0, as does index 0.
        Tabella_importi(2) = 500
        Tabella_importi(3) = 1000
        Tabella_importi(4) = 2500
        Tabella_importi(5) = 5000
        Tabella_importi(6) = 10000
        Tabella_importi(7) = 15000
        Tabella_importi(8) = 20000
        Tabella_importi(9) = 30000
        Tabella_importi(10) = 40000
        Tabella_importi(11) = 50000
        Tabella_importi(12) = 100000
        Tabella_importi(13) = 150000
        Tabella_importi(14) = 200000
        Tabella_importi(15) = 250000
        Tabella_importi(16) = 300000
        Tabella_importi(17) = 400000
        Tabella_importi(18) = 500000
        Tabella_importi(19) = 600000
        Tabella_importi(20) = 700000
        Tabella_importi(21) = 800000
        Tabella_importi(22) = 900000
        Tabella_importi(23) = 1000000
        Tabella_importi(24) = 1500000
        Tabella_importi(25) = 2000000
        Tabella_importi(26) = 3000000
        Tabella_importi(27) = 4000000
        Tabella_importi(28) = 5000000
        '************************************************************************************
        '* Tabella degli onorari minimi degli architetti. Fonte: supplemento ordinarioGU 
        '* (serie generale 105/2001) pag. 117 Tabella A per la zona 1. Gli indici possono
        '* essere qualsiasi, l'unica ragione e' trovare una tabella con tutti e tre i
        '* parametri che concorrono al calcolo del minimo tariffario E, C categoria e
        '* Liv la prestazione, in questo caso Liv, secondo il codice Istat
        '* Quando ci sono piu' minimi li raggruppo per macro prestazione.
        '* Gli indici possono essere al massimo di tre cifre quindi si puo' togliere
        '* una prestazione alla volta
        '************************************************************************************

        'categoria 1
        Tabella_A(1, 1) = 21.4626
        ' Tabella_A takes a category (1 to 26) as first index and a column (1 to 29) as second. In
        ' every category the value falls or stays level as the second index grows, e.g. category 1
        ' goes from 21.4626 at 1 to 2.6828 at 29. Any edit has to keep that order.
        Tabella_A(1, 2) = 19.9295
        Tabella_A(1, 3) = 18.3965
        Tabella_A(1, 4) = 15.3304
        Tabella_A(1, 5) = 13.1842
        Tabella_A(1, 6) = 11.0379
        Tabella_A(1, 7) = 10.7313
        Tabella_A(1, 8) = 9.9648
        Tabella_A(1, 9) = 9.6582
        Tabella_A(1, 10) = 9.1983
        Tabella_A(1, 11) = 8.8916
        Tabella_A(1, 12) = 7.6652
        Tabella_A(1, 13) = 6.7454
        Tabella_A(1, 14) = 6.1322
        Tabella_A(1, 15) = 5.8256
        Tabella_A(1, 16) = 5.519
        Tabella_A(1, 17) = 5.2123
        Tabella_A(1, 18) = 5.059
        Tabella_A(1, 19) = 4.8335
        Tabella_A(1, 20) = 4.6648
        Tabella_A(1, 21) = 4.5378
        Tabella_A(1, 22) = 4.4152
        Tabella_A(1, 23) = 4.3692
        Tabella_A(1, 24) = 4.0319
        Tabella_A(1, 25) = 3.8326
        Tabella_A(1, 26) = 3.526 'era 3.5696 la tariffa a 3 cifre impone 
        Tabella_A(1, 27) = 3.3617    '3.3714
        Tabella_A(1, 28) = 3.2194    '3.2043
        Tabella_A(1, 29) = 2.6828    '2.6816
        'categoria 2
        Tabella_A(2, 1) = 26.3683
        Tabella_A(2, 2) = 24.9886
        Tabella_A(2, 3) = 22.689
        Tabella_A(2, 4) = 18.8564
        Tabella_A(2, 5) = 15.3304
        Tabella_A(2, 6) = 13.1842
        Tabella_A(2, 7) = 13.0309
        Tabella_A(2, 8) = 12.7242
        Tabella_A(2, 9) = 12.2643
        Tabella_A(2, 10) = 11.4978
        Tabella_A(2, 11) = 10.7313
        Tabella_A(2, 12) = 9.1983
        Tabella_A(2, 13) = 7.9718
        Tabella_A(2, 14) = 7.3586
        Tabella_A(2, 15) = 6.7454
        Tabella_A(2, 16) = 6.4388
        Tabella_A(2, 17) = 6.1322
        Tabella_A(2, 18) = 5.8256
        Tabella_A(2, 19) = 5.7993   'era 5.7997 la tariffa a 4 cifre non impone 
        Tabella_A(2, 20) = 5.6
        Tabella_A(2, 21) = 5.4445   'era 5.4445 la tariffa a 4 cifre impone 
        Tabella_A(2, 22) = 5.2978   'era 5.2967 la tariffa a 4 cifre non impone
        Tabella_A(2, 23) = 5.243    'era 5.2427 la tariffa a 4 cifre non impone
        Tabella_A(2, 24) = 4.8378   'era 4.8369 la tariffa a 4 cifre non impone
        Tabella_A(2, 25) = 4.5991   'era 4.5981 la tariffa a 4 cifre non impone
        Tabella_A(2, 26) = 4.2312   'era 4.2309 la tariffa a 4 cifre non impone
        Tabella_A(2, 27) = 4.0363
        Tabella_A(2, 28) = 3.8633
        Tabella_A(2, 29) = 3.2194
        'categoria 3
        Tabella_A(3, 1) = 30.9674
        Tabella_A(3, 2) = 29.5877
        Tabella_A(3, 3) = 27.4415
        Tabella_A(3, 4) = 23.6088
        Tabella_A(3, 5) = 19.9295
        Tabella_A(3, 6) = 17.1701
        Tabella_A(3, 7) = 16.8635
        Tabella_A(3, 8) = 16.0969
        Tabella_A(3, 9) = 15.3304
        Tabella_A(3, 10) = 14.5639
        Tabella_A(3, 11) = 13.7974
        Tabella_A(3, 12) = 12.2643
        Tabella_A(3, 13) = 11.0379
        Tabella_A(3, 14) = 9.9648
        Tabella_A(3, 15) = 9.0449
        Tabella_A(3, 16) = 8.2784
        Tabella_A(3, 17) = 7.2053    '7.2074 non imposto a 3 cifre
        Tabella_A(3, 18) = 6.4388
        Tabella_A(3, 19) = 6.1628    'era 6.1628 la tariffa a 4 cifre non impone ZONA 4!
        Tabella_A(3, 20) = 5.9482    'era 5.9482 la tariffa a 4 cifre impone
        Tabella_A(3, 21) = 5.7686    'era 5.7686 la tariffa a 4 cifre impone
        Tabella_A(3, 22) = 5.6197    'era 5.61.97 la tariffa a 4 cifre non impone
        Tabella_A(3, 23) = 5.554    'era 5.554 la tariffa a 4 cifre non impone
        Tabella_A(3, 24) = 5.1291   'era 5.1291 la tariffa a 4 cifre non impone
        Tabella_A(3, 25) = 4.8795    'era 4.8795 la tariffa a 4 cifre non impone
        Tabella_A(3, 26) = 4.5247
        Tabella_A(3, 27) = 4.2794
        Tabella_A(3, 28) = 4.102
        Tabella_A(3, 29) = 3.4183
        'categoria 4
        Tabella_A(4, 1) = 35.5666
        Tabella_A(4, 2) = 33.8802
        Tabella_A(4, 3) = 31.734
        Tabella_A(4, 4) = 27.5948
        Tabella_A(4, 5) = 24.5287
        Tabella_A(4, 6) = 22.0758
        Tabella_A(4, 7) = 21.4626
        Tabella_A(4, 8) = 20.6961
        Tabella_A(4, 9) = 19.3163
        Tabella_A(4, 10) = 19.0097
        Tabella_A(4, 11) = 18.3965
        Tabella_A(4, 12) = 15.3304
        Tabella_A(4, 13) = 13.3375
        Tabella_A(4, 14) = 11.8044
        Tabella_A(4, 15) = 10.578
        Tabella_A(4, 16) = 9.6582
        Tabella_A(4, 17) = 8.585
        Tabella_A(4, 18) = 7.9718
        Tabella_A(4, 19) = 7.6192   'era 7.6178 la tariffa a 4 cifre non impone
        Tabella_A(4, 20) = 7.363    'era 7.363 la tariffa a 4 cifre non impone
        Tabella_A(4, 21) = 7.1396    'era 7.1382 la tariffa a 4 cifre non impone
        Tabella_A(4, 22) = 6.96
        Tabella_A(4, 23) = 6.879    'era 6.879 la tariffa a 4 cifre impone
        Tabella_A(4, 24) = 6.3512   'era 6.3476 la tariffa a 4 cifre non impone
        Tabella_A(4, 25) = 6.0402   'era 6.0436 la tariffa a 4 cifre non impone
        Tabella_A(4, 26) = 5.6044   '5.5993 non impone la tariffa a 3 cifre
        Tabella_A(4, 27) = 5.2978
        Tabella_A(4, 28) = 5.0766
        Tabella_A(4, 29) = 4.2305
        'categoria 5
        Tabella_A(5, 1) = 67.4538
        Tabella_A(5, 2) = 58.2556
        Tabella_A(5, 3) = 52.1234
        Tabella_A(5, 4) = 44.4582
        Tabella_A(5, 5) = 39.8591
        Tabella_A(5, 6) = 35.26
        Tabella_A(5, 7) = 32.1939
        Tabella_A(5, 8) = 30.6608
        Tabella_A(5, 9) = 27.5948
        Tabella_A(5, 10) = 26.0617
        Tabella_A(5, 11) = 24.5287
        Tabella_A(5, 12) = 21.4626
        Tabella_A(5, 13) = 19.0097
        Tabella_A(5, 14) = 16.8635
        Tabella_A(5, 15) = 15.0238
        Tabella_A(5, 16) = 13.4908
        Tabella_A(5, 17) = 11.6511
        Tabella_A(5, 18) = 10.4247
        Tabella_A(5, 19) = 9.9648
        Tabella_A(5, 20) = 9.6319    'era 9.6306 la tariffa a 4 cifre non impone
        Tabella_A(5, 21) = 9.3384    'era 9.3374 la tariffa a 4 cifre non impone
        Tabella_A(5, 22) = 9.0997
        Tabella_A(5, 23) = 8.9946   'era 8.9946 la tariffa a 4 cifre non impone
        Tabella_A(5, 24) = 8.3091   'era 8.3051 la tariffa a 4 cifre non impone
        Tabella_A(5, 25) = 7.8995    '7.897 non imposto a 3 cifre
        Tabella_A(5, 26) = 7.3279
        Tabella_A(5, 27) = 6.9315
        Tabella_A(5, 28) = 6.6403
        Tabella_A(5, 29) = 5.5336
        'categoria 6
        Tabella_A(6, 1) = 24.5287
        Tabella_A(6, 2) = 22.9956
        Tabella_A(6, 3) = 22.0758
        Tabella_A(6, 4) = 19.9295
        Tabella_A(6, 5) = 17.7833
        Tabella_A(6, 6) = 15.637
        Tabella_A(6, 7) = 14.5639
        Tabella_A(6, 8) = 13.7974
        Tabella_A(6, 9) = 13.0309
        Tabella_A(6, 10) = 12.2643
        Tabella_A(6, 11) = 11.4978
        Tabella_A(6, 12) = 9.9648
        Tabella_A(6, 13) = 8.7383
        Tabella_A(6, 14) = 7.8185
        Tabella_A(6, 15) = 7.2053
        Tabella_A(6, 16) = 6.5921
        Tabella_A(6, 17) = 5.9789
        Tabella_A(6, 18) = 5.519
        Tabella_A(6, 19) = 5.2737    'era 5.2722 la tariffa a 4 cifre non impone
        Tabella_A(6, 20) = 5.0985    'era 5.0985 la tariffa a 4 cifre non impone
        Tabella_A(6, 21) = 4.9452    'era 4.9468 (x errore compensi) la tariffa a 4 cifre non impone
        Tabella_A(6, 22) = 4.8159
        Tabella_A(6, 23) = 4.7612   'era 4.7612 la tariffa a 4 cifre non impone
        Tabella_A(6, 24) = 4.3955   'era  4.3948la tariffa a 4 cifre non impone
        Tabella_A(6, 25) = 4.1808    '4.1756 non imposto a 3 cifre
        Tabella_A(6, 26) = 3.8786
        Tabella_A(6, 27) = 3.6684
        Tabella_A(6, 28) = 3.5129
        Tabella_A(6, 29) = 2.9274    '2.9277 la tariffa non impone a 3 cifre
        'categoria 7
        Tabella_A(7, 1) = 33.4203
        Tabella_A(7, 2) = 32.1939
        Tabella_A(7, 3) = 29.741
        Tabella_A(7, 4) = 25.4485
        Tabella_A(7, 5) = 21.4626
        Tabella_A(7, 6) = 18.3965
        Tabella_A(7, 7) = 16.8635
        Tabella_A(7, 8) = 16.0969
        Tabella_A(7, 9) = 15.3304
        Tabella_A(7, 10) = 14.5639
        Tabella_A(7, 11) = 13.7974
        Tabella_A(7, 12) = 12.2643
        Tabella_A(7, 13) = 11.0379
        Tabella_A(7, 14) = 9.9648
        Tabella_A(7, 15) = 9.0449
        Tabella_A(7, 16) = 8.2784
        Tabella_A(7, 17) = 7.052    '7.0562 la tariffa non impone a 3 cifre
        Tabella_A(7, 18) = 6.4388
        Tabella_A(7, 19) = 6.1563    'era 6.1563 la tariffa a 4 cifre non impone
        Tabella_A(7, 20) = 5.9482    'era 5.9482 la tariffa a 4 cifre non impone
        Tabella_A(7, 21) = 5.7664    'era 5.7664 la tariffa a 4 cifre non impone
        Tabella_A(7, 22) = 5.6197
        Tabella_A(7, 23) = 5.554    'era 5.554 la tariffa a 4 cifre non impone
        Tabella_A(7, 24) = 5.1313   'era 5.1349 ma ancora non imposta la tariffa a 4 cifre
        Tabella_A(7, 25) = 4.8795
        Tabella_A(7, 26) = 4.5247
        Tabella_A(7, 27) = 4.2794
        Tabella_A(7, 28) = 4.102
        Tabella_A(7, 29) = 3.4183
        'categoria 8
        Tabella_A(8, 1) = 38.326
        Tabella_A(8, 2) = 30.6608
        Tabella_A(8, 3) = 26.3683
        Tabella_A(8, 4) = 19.9295
        Tabella_A(8, 5) = 15.3304
        Tabella_A(8, 6) = 12.2643
        Tabella_A(8, 7) = 11.4978
        Tabella_A(8, 8) = 10.7313
        Tabella_A(8, 9) = 9.9648
        Tabella_A(8, 10) = 9.1983
        Tabella_A(8, 11) = 8.7383
        Tabella_A(8, 12) = 7.6652
        Tabella_A(8, 13) = 6.7454
        Tabella_A(8, 14) = 5.9789
        Tabella_A(8, 15) = 5.3656
        Tabella_A(8, 16) = 4.9057
        Tabella_A(8, 17) = 4.2925
        Tabella_A(8, 18) = 3.8326
        Tabella_A(8, 19) = 3.664    'era 3.6682 la tariffa a 4 cifre non impone
        Tabella_A(8, 20) = 3.5413    'era 3.5489 la tariffa a 4 cifre non impone
        Tabella_A(8, 21) = 3.434    'era 3.4322 la tariffa a 4 cifre impone
        Tabella_A(8, 22) = 3.3442
        Tabella_A(8, 23) = 3.307    'era 3.3024 la tariffa a 4 cifre  impone
        Tabella_A(8, 24) = 3.0529   'era 3.0465 la tariffa a 4 cifre impone
        Tabella_A(8, 25) = 2.9018
        Tabella_A(8, 26) = 2.6938
        Tabella_A(8, 27) = 2.547
        Tabella_A(8, 28) = 2.4397
        Tabella_A(8, 29) = 2.0331
        'categoria 9
        Tabella_A(9, 1) = 53.6565
        Tabella_A(9, 2) = 42.9252
        Tabella_A(9, 3) = 36.793
        Tabella_A(9, 4) = 27.9014
        Tabella_A(9, 5) = 22.0758
        Tabella_A(9, 6) = 17.1701
        Tabella_A(9, 7) = 16.0969
        Tabella_A(9, 8) = 15.0238
        Tabella_A(9, 9) = 13.9507
        Tabella_A(9, 10) = 12.8776
        Tabella_A(9, 11) = 12.2643
        Tabella_A(9, 12) = 9.1983
        Tabella_A(9, 13) = 7.6652
        Tabella_A(9, 14) = 6.4388
        Tabella_A(9, 15) = 6.2855
        Tabella_A(9, 16) = 5.6723
        Tabella_A(9, 17) = 4.9057
        Tabella_A(9, 18) = 4.5991
        Tabella_A(9, 19) = 4.3955
        Tabella_A(9, 20) = 4.2487    'era 4.2487 la tariffa a 4 cifre non impone
        Tabella_A(9, 21) = 4.1195    'era 4.1195 la tariffa a 4 cifre non impone
        Tabella_A(9, 22) = 4.0122
        Tabella_A(9, 23) = 3.9662    'era 3.9662 la tariffa a 4 cifre non impone
        Tabella_A(9, 24) = 3.664    'era 3.664 la tariffa a 4 cifre non impone
        Tabella_A(9, 25) = 3.4844   'era 3.4844 la tariffa a 4 cifre non impone
        Tabella_A(9, 26) = 3.2303
        Tabella_A(9, 27) = 3.0551
        Tabella_A(9, 28) = 2.9281
        Tabella_A(9, 29) = 2.4401
        'categoria 10
        Tabella_A(10, 1) = 68.9869
        Tabella_A(10, 2) = 55.1895
        Tabella_A(10, 3) = 49.0573
        Tabella_A(10, 4) = 36.793
        Tabella_A(10, 5) = 29.4344
        Tabella_A(10, 6) = 22.689
        Tabella_A(10, 7) = 20.6961
        Tabella_A(10, 8) = 19.3163
        Tabella_A(10, 9) = 17.9366
        Tabella_A(10, 10) = 16.5569
        Tabella_A(10, 11) = 15.7903
        Tabella_A(10, 12) = 13.7974
        Tabella_A(10, 13) = 11.9577
        Tabella_A(10, 14) = 10.1181
        Tabella_A(10, 15) = 8.585
        Tabella_A(10, 16) = 7.3586
        Tabella_A(10, 17) = 6.1322
        Tabella_A(10, 18) = 5.2123
        Tabella_A(10, 19) = 4.9824    'era 4.9809 la tariffa a 4 cifre non impone
        Tabella_A(10, 20) = 4.8159    'era 4.8159 la tariffa a 4 cifre non impone
        Tabella_A(10, 21) = 4.6692    'era 4.6691 la tariffa a 4 cifre non impone
        Tabella_A(10, 22) = 4.5488
        Tabella_A(10, 23) = 4.4962    'era  4.4962 la tariffa a 4 cifre non impone
        Tabella_A(10, 24) = 4.1545    'era 4.1539 la tariffa a 4 cifre non impone
        Tabella_A(10, 25) = 3.9509    'era 3.9509 la tariffa a 4 cifre non impone
        Tabella_A(10, 26) = 3.664    '3.6296 la tariffa a 3 cifre 
        Tabella_A(10, 27) = 3.4647
        Tabella_A(10, 28) = 3.3201
        Tabella_A(10, 29) = 2.7668

        'categoria 11
        Tabella_A(11, 1) = 53.6565
        Tabella_A(11, 2) = 42.9252
        Tabella_A(11, 3) = 36.793
        Tabella_A(11, 4) = 27.9014
        Tabella_A(11, 5) = 21.4626
        Tabella_A(11, 6) = 17.1701
        Tabella_A(11, 7) = 16.0969
        Tabella_A(11, 8) = 15.0238
        Tabella_A(11, 9) = 13.9507
        Tabella_A(11, 10) = 12.8776
        Tabella_A(11, 11) = 12.2643
        Tabella_A(11, 12) = 10.7313
        Tabella_A(11, 13) = 9.3516
        Tabella_A(11, 14) = 8.1251
        Tabella_A(11, 15) = 7.2053
        Tabella_A(11, 16) = 6.5921
        Tabella_A(11, 17) = 5.6723
        Tabella_A(11, 18) = 5.059
        Tabella_A(11, 19) = 4.8335    'era 4.8335 la tariffa a 4 cifre non impone
        Tabella_A(11, 20) = 4.6648    'era 4.6648 la tariffa a 4 cifre non impone
        Tabella_A(11, 21) = 4.5378    'era 4.5378 la tariffa a 4 cifre non impone
        Tabella_A(11, 22) = 4.4152    'era 4.1546 la tariffa a 4 cifre non impone
        Tabella_A(11, 23) = 4.3692    'era  4.3692 la tariffa a 4 cifre non impone
        Tabella_A(11, 24) = 4.0319    'era 4.0319 la tariffa a 4 cifre non impone
        Tabella_A(11, 25) = 3.8326
        Tabella_A(11, 26) = 3.526    'era 3.526 la tariffa a 3 cifre non impone> La cat. 11 a 4 cifre non e' defifinita, meglio abbassarla saranno le ville singole
        Tabella_A(11, 27) = 3.3617
        Tabella_A(11, 28) = 3.2194
        Tabella_A(11, 29) = 2.6828
        'categoria 12
        Tabella_A(12, 1) = 57.4891 '57.489
        Tabella_A(12, 2) = 45.9913
        Tabella_A(12, 3) = 39.2459
        Tabella_A(12, 4) = 29.8943
        Tabella_A(12, 5) = 22.9956
        Tabella_A(12, 6) = 18.3965
        Tabella_A(12, 7) = 17.3234
        Tabella_A(12, 8) = 16.0969
        Tabella_A(12, 9) = 15.0238
        Tabella_A(12, 10) = 13.7974
        Tabella_A(12, 11) = 13.1842
        Tabella_A(12, 12) = 11.4978
        Tabella_A(12, 13) = 9.9648
        Tabella_A(12, 14) = 8.7383
        Tabella_A(12, 15) = 7.8185
        Tabella_A(12, 16) = 7.2053
        Tabella_A(12, 17) = 6.2855
        Tabella_A(12, 18) = 5.6723
        Tabella_A(12, 19) = 5.4226    'era 5.4226 la tariffa a 4 cifre non impone
        Tabella_A(12, 20) = 5.2386    'era 5.2386 la tariffa a 4 cifre non impone
        Tabella_A(12, 21) = 5.0787    'era 5.0787 la tariffa a 4 cifre non impone
        Tabella_A(12, 22) = 4.9517    ' era 4.9517 la tariffa a 4 cifre non impone
        Tabella_A(12, 23) = 4.8926    'era 4.8926 la tariffa a 4 cifre non impone
        Tabella_A(12, 24) = 4.5181    'era 4.5181 la tariffa a 4 cifre non impone
        Tabella_A(12, 25) = 4.2969   'era 4.2969 la tariffa a 4 cifre non impone
        Tabella_A(12, 26) = 3.9859
        Tabella_A(12, 27) = 3.7713
        Tabella_A(12, 28) = 3.6114
        Tabella_A(12, 29) = 3.0095

        'categoria 13
        Tabella_A(13, 1) = 76.6521
        Tabella_A(13, 2) = 61.3217
        Tabella_A(13, 3) = 52.1234
        Tabella_A(13, 4) = 40.7789
        Tabella_A(13, 5) = 31.8873
        Tabella_A(13, 6) = 24.5287
        Tabella_A(13, 7) = 23.3022
        Tabella_A(13, 8) = 21.4626
        Tabella_A(13, 9) = 19.9295
        Tabella_A(13, 10) = 18.3965
        Tabella_A(13, 11) = 17.4767
        Tabella_A(13, 12) = 15.3304
        Tabella_A(13, 13) = 13.4908
        Tabella_A(13, 14) = 11.9577
        Tabella_A(13, 15) = 10.7313
        Tabella_A(13, 16) = 9.8115
        Tabella_A(13, 17) = 8.585
        Tabella_A(13, 18) = 7.6652
        Tabella_A(13, 19) = 7.3279    'era 7.3279 la tariffa a 4 cifre non impone
        Tabella_A(13, 20) = 7.0827    'era 7.0827 la tariffa a 4 cifre non impone
        Tabella_A(13, 21) = 6.868    'era 6.868 la tariffa a 4 cifre non impone
        Tabella_A(13, 22) = 6.6884    'era 6.6885 la tariffa a 4 cifre non impone
        Tabella_A(13, 23) = 6.6118   'era 6.6118 la tariffa a 4 cifre non impone
        Tabella_A(13, 24) = 6.1059   'era 6.1059 la tariffa a 4 cifre non impone
        Tabella_A(13, 25) = 5.8102
        Tabella_A(13, 26) = 5.3854

        Tabella_A(13, 27) = 5.0941
        Tabella_A(13, 28) = 4.8795
        Tabella_A(13, 29) = 4.0662

        'categoria 14
        Tabella_A(14, 1) = 45.99126
        ' Categories 14 to 26 carry five decimals, while 1 to 13 carry four.
        Tabella_A(14, 2) = 36.79301
        Tabella_A(14, 3) = 30.66084
        Tabella_A(14, 4) = 23.91546
        Tabella_A(14, 5) = 18.3965
        Tabella_A(14, 6) = 14.7172
        Tabella_A(14, 7) = 13.79739
        Tabella_A(14, 8) = 12.87755
        Tabella_A(14, 9) = 11.95773
        Tabella_A(14, 10) = 11.0379
        Tabella_A(14, 11) = 10.42469
        Tabella_A(14, 12) = 9.19825
        Tabella_A(14, 13) = 8.43173
        Tabella_A(14, 14) = 7.81851
        Tabella_A(14, 15) = 7.3586
        Tabella_A(14, 16) = 7.05199
        Tabella_A(14, 17) = 6.74538
        Tabella_A(14, 18) = 6.43878
        Tabella_A(14, 19) = 6.15626    'era 6.15626 la tariffa a 4 cifre non impone
        Tabella_A(14, 20) = 5.9482    'era 5.9482 la tariffa a 4 cifre non impone
        Tabella_A(14, 21) = 5.76643    'era 5.7662 la tariffa a 4 cifre non impone
        Tabella_A(14, 22) = 5.61969    'era 5.6196 la tariffa a 4 cifre non impone
        Tabella_A(14, 23) = 5.55399    'era 5.554 la tariffa a 4 cifre non impone
        Tabella_A(14, 24) = 5.13131    'era 5.1309 la tariffa a 4 cifre non impone
        Tabella_A(14, 25) = 4.87945   'era 4.8795 la tariffa a 4 cifre non impone
        Tabella_A(14, 26) = 4.52466
        Tabella_A(14, 27) = 4.27938    'era 4.2794 la tariffa a 4 cifre non impone
        Tabella_A(14, 28) = 4.10198    'era 4.1020 la tariffa a 4 cifre non impone
        Tabella_A(14, 29) = 3.41832
        'categoria 15
        Tabella_A(15, 1) = 38.32605
        Tabella_A(15, 2) = 30.66084
        Tabella_A(15, 3) = 25.75511
        Tabella_A(15, 4) = 19.92955
        Tabella_A(15, 5) = 15.33042
        Tabella_A(15, 6) = 12.26434
        Tabella_A(15, 7) = 11.49782
        Tabella_A(15, 8) = 10.73129
        Tabella_A(15, 9) = 9.96477
        Tabella_A(15, 10) = 9.19825
        Tabella_A(15, 11) = 8.73834
        Tabella_A(15, 12) = 7.66521
        Tabella_A(15, 13) = 6.74538
        Tabella_A(15, 14) = 6.13217
        Tabella_A(15, 15) = 5.82556
        Tabella_A(15, 16) = 5.51895
        Tabella_A(15, 17) = 5.21234
        Tabella_A(15, 18) = 4.90573
        Tabella_A(15, 19) = 4.69111    'era 4.69111 la tariffa a 4 cifre non impone
        Tabella_A(15, 20) = 4.53123    'era 4.5312 la tariffa a 4 cifre non impone
        Tabella_A(15, 21) = 4.39545    'era 4.3955 la tariffa a 4 cifre non impone
        Tabella_A(15, 22) = 4.28157    'era 4.2412 la tariffa a 4 cifre non impone
        Tabella_A(15, 23) = 4.23339    'era 4.2333 la tariffa a 4 cifre non impone
        Tabella_A(15, 24) = 3.90926   'era 3.9092 la tariffa a 4 cifre non impone
        Tabella_A(15, 25) = 3.71872    'era 3.7187 la tariffa a 4 cifre non impone
        Tabella_A(15, 26) = 3.44934
        Tabella_A(15, 27) = 3.261    'era 3.2601 la tariffa a 4 cifre non impone
        Tabella_A(15, 28) = 3.12302    'era 3.1230 la tariffa a 4 cifre non impone
        Tabella_A(15, 29) = 2.60252    'era 2.6025 la tariffa a 4 cifre non impone
        'Categoria IlIC
        Tabella_A(16, 1) = 30.66084
        Tabella_A(16, 2) = 24.52867
        Tabella_A(16, 3) = 20.84937
        Tabella_A(16, 4) = 15.94364
        Tabella_A(16, 5) = 12.26434
        Tabella_A(16, 6) = 9.81147
        Tabella_A(16, 7) = 9.19825
        Tabella_A(16, 8) = 8.58504
        Tabella_A(16, 9) = 7.97182
        Tabella_A(16, 10) = 7.3586
        Tabella_A(16, 11) = 7.05199
        Tabella_A(16, 12) = 6.13217
        Tabella_A(16, 13) = 5.51895
        Tabella_A(16, 14) = 5.05904
        Tabella_A(16, 15) = 4.75243
        Tabella_A(16, 16) = 4.44582
        Tabella_A(16, 17) = 4.29252
        Tabella_A(16, 18) = 4.13921
        Tabella_A(16, 19) = 3.95525    'era 3.95525 la tariffa a 4 cifre non impone
        Tabella_A(16, 20) = 3.82165    'era 3.8216 la tariffa a 4 cifre non impone
        Tabella_A(16, 21) = 3.70558    'era 3.7056 la tariffa a 4 cifre non impone
        Tabella_A(16, 22) = 3.61141    'era 3.6108 la tariffa a 4 cifre non impone
        Tabella_A(16, 23) = 3.57199    'era 3.5748 la tariffa a 4 cifre non impone
        Tabella_A(16, 24) = 3.29823    'era 3.2982 la tariffa a 4 cifre non impone
        Tabella_A(16, 25) = 3.13617
        Tabella_A(16, 26) = 2.9084
        Tabella_A(16, 27) = 2.74853
        Tabella_A(16, 28) = 2.63683    'era 2.6368 la tariffa a 4 cifre non impone
        Tabella_A(16, 29) = 2.19736
        'Categoria VIIA
        Tabella_A(17, 1) = 61.32168
        Tabella_A(17, 2) = 45.99126
        Tabella_A(17, 3) = 38.32605
        Tabella_A(17, 4) = 30.04762
        Tabella_A(17, 5) = 21.15579
        Tabella_A(17, 6) = 15.33042
        Tabella_A(17, 7) = 12.87755
        Tabella_A(17, 8) = 12.26434
        Tabella_A(17, 9) = 11.34451
        Tabella_A(17, 10) = 11.34451
        Tabella_A(17, 11) = 9.50486
        ' From column 14 to 29, category 17 holds the same 4.59913, so its value stops falling
        ' there. Columns 9 and 10 and columns 12 and 13 are also equal pairs.
        Tabella_A(17, 12) = 6.89869
        Tabella_A(17, 13) = 6.89869
        Tabella_A(17, 14) = 4.59913
        Tabella_A(17, 15) = 4.59913
        Tabella_A(17, 16) = 4.59913
        Tabella_A(17, 17) = 4.59913
        Tabella_A(17, 18) = 4.59913
        Tabella_A(17, 19) = 4.59913
        Tabella_A(17, 20) = 4.59913
        Tabella_A(17, 21) = 4.59913
        Tabella_A(17, 22) = 4.59913
        Tabella_A(17, 23) = 4.59913
        Tabella_A(17, 24) = 4.59913
        Tabella_A(17, 25) = 4.59913
        Tabella_A(17, 26) = 4.59913
        Tabella_A(17, 27) = 4.59913
        Tabella_A(17, 28) = 4.59913
        Tabella_A(17, 29) = 4.59913
        'categoria 18
        'era 	15.7903	13.9507	12.2643	9.9648	8.313	7.6652	7.2053	6.9	6.1335	5.519	4.9057	3.6792	3.2194	2.9896	2.7598	2.53	2.3	2.2172	2.1613	2.1192	2.0896	1.9863	1.9286	1.8541	1.7853	1.6533	1.5634	1.4743
        Tabella_A(18, 1) = 18.70311
        Tabella_A(18, 2) = 17.62998
        Tabella_A(18, 3) = 15.79033
        Tabella_A(18, 4) = 12.41764
        Tabella_A(18, 5) = 10.27138
        Tabella_A(18, 6) = 9.19825
        Tabella_A(18, 7) = 8.73834
        Tabella_A(18, 8) = 8.43173
        Tabella_A(18, 9) = 7.66521
        Tabella_A(18, 10) = 6.89869
        Tabella_A(18, 11) = 6.13217
        Tabella_A(18, 12) = 4.59913
        Tabella_A(18, 13) = 4.29252
        Tabella_A(18, 14) = 4.13921
        Tabella_A(18, 15) = 3.98591
        Tabella_A(18, 16) = 3.83261
        Tabella_A(18, 17) = 3.6793
        Tabella_A(18, 18) = 3.526
        Tabella_A(18, 19) = 3.48439    'era 3.4844 la tariffa a 4 cifre non impone
        Tabella_A(18, 20) = 3.46686    'era 3.4669 la tariffa a 4 cifre non impone
        Tabella_A(18, 21) = 3.45372    'era 3.4538 la tariffa a 4 cifre non impone
        Tabella_A(18, 22) = 3.4143
        Tabella_A(18, 23) = 3.39897    'era 3.399 la tariffa a 4 cifre non impone
        Tabella_A(18, 24) = 3.23034    'era 3.2299 la tariffa a 4 cifre non impone
        Tabella_A(18, 25) = 3.11646
        Tabella_A(18, 26) = 3.08141
        Tabella_A(18, 27) = 3.00476
        Tabella_A(18, 28) = 2.94782
        Tabella_A(18, 29) = 2.45652
        'categoria 19 (verificare a modo stamperia !)
        Tabella_A(19, 1) = 23.60885    'era 23.60885 la tariffa a 4 cifre non impone
        Tabella_A(19, 2) = 22.68902    'era 22.689 la tariffa a 4 cifre non impone
        Tabella_A(19, 3) = 20.69607    'era 20.696 la tariffa a 4 cifre non impone
        Tabella_A(19, 4) = 17.32337    'era 17.3234 la tariffa a 4 cifre non impone
        Tabella_A(19, 5) = 14.41059    'era 14.4105 la tariffa a 4 cifre non impone
        Tabella_A(19, 6) = 13.33747    'era 13.3375 la tariffa a 4 cifre non impone
        Tabella_A(19, 7) = 12.72425    'era 12.7243 la tariffa a 4 cifre non impone
        Tabella_A(19, 8) = 12.26434    'era 12.2643 la tariffa a 4 cifre non impone
        Tabella_A(19, 9) = 11.65112    'era 11.6511 la tariffa a 4 cifre non impone
        Tabella_A(19, 10) = 11.0379    'era 11.0379 la tariffa a 4 cifre non impone
        Tabella_A(19, 11) = 10.42469    'era 10.4247 la tariffa a 4 cifre non impone
        Tabella_A(19, 12) = 8.43173
        Tabella_A(19, 13) = 7.66521    'era 7.6652 la tariffa a 4 cifre non impone
        Tabella_A(19, 14) = 7.3586
        Tabella_A(19, 15) = 7.05199
        Tabella_A(19, 16) = 6.74538
        Tabella_A(19, 17) = 6.43878
        Tabella_A(19, 18) = 6.13217
        Tabella_A(19, 19) = 5.96572    'era 5.96572 la tariffa a 4 cifre non impone
        Tabella_A(19, 20) = 5.85629    'era 5.8563 la tariffa a 4 cifre non impone
        Tabella_A(19, 21) = 5.74453    'era 5.7449 la tariffa a 4 cifre non impone
        Tabella_A(19, 22) = 5.63064    'era 5.6312 la tariffa a 4 cifre non impone
        Tabella_A(19, 23) = 5.47296    'era 5.4705 la tariffa a 4 cifre non impone
        Tabella_A(19, 24) = 4.80937    'era 4.8037 la tariffa a 4 cifre non impone
        Tabella_A(19, 25) = 4.44801    'era 4.4345 la tariffa a 4 cifre non impone
        Tabella_A(19, 26) = 4.34946
        Tabella_A(19, 27) = 4.29252
        Tabella_A(19, 28) = 4.23558
        Tabella_A(19, 29) = 3.52965
        'categoria 20
        Tabella_A(20, 1) = 21.46259
        Tabella_A(20, 2) = 19.92955
        Tabella_A(20, 3) = 17.78329
        Tabella_A(20, 4) = 14.25729
        Tabella_A(20, 5) = 11.0379
        Tabella_A(20, 6) = 9.19825
        Tabella_A(20, 7) = 8.73834
        Tabella_A(20, 8) = 8.43173
        Tabella_A(20, 9) = 7.66521
        Tabella_A(20, 10) = 6.89869
        Tabella_A(20, 11) = 6.13217
        Tabella_A(20, 12) = 4.59913
        Tabella_A(20, 13) = 4.29252
        Tabella_A(20, 14) = 4.13921
        Tabella_A(20, 15) = 3.98591
        Tabella_A(20, 16) = 3.83261
        Tabella_A(20, 17) = 3.6793
        Tabella_A(20, 18) = 3.526
        Tabella_A(20, 19) = 3.43401    'era 3.43401 la tariffa a 4 cifre non impone
        Tabella_A(20, 20) = 3.40335    'era 3.4034 la tariffa a 4 cifre non impone
        Tabella_A(20, 21) = 3.25005    'era 3.2500 la tariffa a 4 cifre non impone
        Tabella_A(20, 22) = 3.21939    'era 3.1894 la tariffa a 4 cifre non impone
        Tabella_A(20, 23) = 3.18873    'era 3.1887 la tariffa a 4 cifre non impone
        Tabella_A(20, 24) = 3.03542    'era 3.0353 la tariffa a 4 cifre non impone
        Tabella_A(20, 25) = 2.88212    'era 2.8821 la tariffa a 4 cifre non impone
        Tabella_A(20, 26) = 2.72881
        Tabella_A(20, 27) = 2.63683
        Tabella_A(20, 28) = 2.51419
        Tabella_A(20, 29) = 2.09516
        'categoria 21
        Tabella_A(21, 1) = 24.52867
        Tabella_A(21, 2) = 23.45554
        Tabella_A(21, 3) = 19.92955
        Tabella_A(21, 4) = 15.63703
        Tabella_A(21, 5) = 13.49077
        Tabella_A(21, 6) = 10.42469
        Tabella_A(21, 7) = 9.65816
        Tabella_A(21, 8) = 9.19825
        Tabella_A(21, 9) = 8.58504
        Tabella_A(21, 10) = 7.97182
        Tabella_A(21, 11) = 7.3586
        Tabella_A(21, 12) = 5.36565
        Tabella_A(21, 13) = 5.36565
        Tabella_A(21, 14) = 5.36565
        Tabella_A(21, 15) = 5.36565
        Tabella_A(21, 16) = 4.59913
        Tabella_A(21, 17) = 4.59913
        Tabella_A(21, 18) = 4.44582
        Tabella_A(21, 19) = 4.3845    'era 4.3845 la tariffa a 4 cifre non impone
        Tabella_A(21, 20) = 4.32318    'era 4.3232 la tariffa a 4 cifre non impone
        Tabella_A(21, 21) = 4.26185    'era 4.2618 la tariffa a 4 cifre non impone
        Tabella_A(21, 22) = 4.20054    'era 4.2006 la tariffa a 4 cifre non impone
        Tabella_A(21, 23) = 4.13921    'era 4.1392 la tariffa a 4 cifre non impone
        Tabella_A(21, 24) = 4.04723    'era 4.0472 la tariffa a 4 cifre non impone
        Tabella_A(21, 25) = 3.92459    'era 3.9246 la tariffa a 4 cifre non impone
        Tabella_A(21, 26) = 3.74062   '3.7427 non imposto a 3 cifre
        Tabella_A(21, 27) = 3.55666
        Tabella_A(21, 28) = 3.3727
        Tabella_A(21, 29) = 2.81058    'era 2.8106 la tariffa a 4 cifre non impone
        'Categoria 22
        Tabella_A(22, 1) = 26.36832
        Tabella_A(22, 2) = 24.98858
        Tabella_A(22, 3) = 22.68902
        Tabella_A(22, 4) = 18.85642
        Tabella_A(22, 5) = 15.94364
        Tabella_A(22, 6) = 13.18416
        Tabella_A(22, 7) = 12.57094
        Tabella_A(22, 8) = 11.95773
        Tabella_A(22, 9) = 10.8846
        Tabella_A(22, 10) = 9.96477
        Tabella_A(22, 11) = 9.19825
        Tabella_A(22, 12) = 6.13217
        Tabella_A(22, 13) = 6.13217
        Tabella_A(22, 14) = 6.13217
        Tabella_A(22, 15) = 6.13217
        Tabella_A(22, 16) = 5.21234
        Tabella_A(22, 17) = 5.21234
        Tabella_A(22, 18) = 5.05904
        Tabella_A(22, 19) = 5.00867    '5.0087 non imposta a 4 cifre la tariffa e vale per tutte le categorie
        'rispetto al quadro generale pubblicato qualche numerino era diverso ma ho verificato dalla tariffa
        Tabella_A(22, 20) = 4.94078
        Tabella_A(22, 21) = 4.8685
        Tabella_A(22, 22) = 4.80061
        Tabella_A(22, 23) = 4.72615
        Tabella_A(22, 24) = 4.62322
        Tabella_A(22, 25) = 4.48086
        Tabella_A(22, 26) = 4.27281
        Tabella_A(22, 27) = 4.06475
        Tabella_A(22, 28) = 3.85013    'era 3.85013 la tariffa a 4 cifre non impone
        Tabella_A(22, 29) = 3.20844
        'Categoria XV edilizia nel rurale
        Tabella_A(23, 1) = 26.36832    'era 26.3654 la tariffa a 4 cifre non impone
        Tabella_A(23, 2) = 24.98858    'era 24.9886 la tariffa a 4 cifre non impone
        Tabella_A(23, 3) = 22.68902    'era 22.689 la tariffa a 4 cifre non impone
        Tabella_A(23, 4) = 18.85642    'era 18.8564 la tariffa a 4 cifre non impone
        Tabella_A(23, 5) = 15.17712    'era 15.1771 la tariffa a 4 cifre non impone
        Tabella_A(23, 6) = 13.18416    'era 13.1842 la tariffa a 4 cifre non impone
        Tabella_A(23, 7) = 12.57094    'era 12.5710 la tariffa a 4 cifre non impone
        Tabella_A(23, 8) = 11.95773    'era 11.9577 la tariffa a 4 cifre non impone
        Tabella_A(23, 9) = 10.8846    'era 10.8846 la tariffa a 4 cifre non impone
        Tabella_A(23, 10) = 9.96477    'era 9.9648 la tariffa a 4 cifre non impone
        Tabella_A(23, 11) = 9.19825    'era 9.1983 la tariffa a 4 cifre non impone
        Tabella_A(23, 12) = 7.66521
        Tabella_A(23, 13) = 6.43878
        Tabella_A(23, 14) = 6.13217
        Tabella_A(23, 15) = 5.82556
        Tabella_A(23, 16) = 5.51895
        Tabella_A(23, 17) = 5.21234
        Tabella_A(23, 18) = 5.05904
        Tabella_A(23, 19) = 4.83346    'era 4.8335 la tariffa a 4 cifre non impone
        Tabella_A(23, 20) = 4.6714    'era 4.6240 la tariffa a 4 cifre non impone
        Tabella_A(23, 21) = 4.53342    'era 4.5341 la tariffa a 4 cifre non impone
        Tabella_A(23, 22) = 4.41735    'era 4.1173 la tariffa a 4 cifre non impone
        Tabella_A(23, 23) = 4.36479    'era 4.3645 la tariffa a 4 cifre non impone
        Tabella_A(23, 24) = 4.0319    'era 4.0378 la tariffa a 4 cifre non impone
        Tabella_A(23, 25) = 3.83261    'era 3.8326 la tariffa a 4 cifre non impone
        Tabella_A(23, 26) = 3.55666
        Tabella_A(23, 27) = 3.36174    'era 3.3617 la tariffa a 4 cifre non impone
        Tabella_A(23, 28) = 3.22158    'era 3.2216 la tariffa a 4 cifre non impone
        Tabella_A(23, 29) = 2.68465    'era 2.6834. la tariffa a 4 cifre non impone
        'Categoria 24
        Tabella_A(24, 1) = 24.52867
        Tabella_A(24, 2) = 23.45554    'la tariffa non impone a 3 cifre
        Tabella_A(24, 3) = 19.92955    'la tariffa non impone a 3 cifre 
        Tabella_A(24, 4) = 15.63703    'la tariffa non impone a 3 cifre 
        Tabella_A(24, 5) = 12.26434
        Tabella_A(24, 6) = 10.27138    'era 10.2714 la tariffa a 4 cifre non impone
        Tabella_A(24, 7) = 9.65816    'era 9.6582 la tariffa a 4 cifre non impone
        Tabella_A(24, 8) = 9.19825    'era 9.1983 la tariffa a 4 cifre non impone
        Tabella_A(24, 9) = 8.58504    'era 8.5850 la tariffa a 4 cifre non impone
        Tabella_A(24, 10) = 7.97182    'era 7.9718 la tariffa a 4 cifre non impone
        Tabella_A(24, 11) = 7.3586    'era 7.3586 la tariffa a 4 cifre non impone
        Tabella_A(24, 12) = 5.82556    'era  5.8256 la tariffa a 4 cifre non impone
        Tabella_A(24, 13) = 5.21234    'era 5.2123 la tariffa a 4 cifre non impone
        Tabella_A(24, 14) = 4.90573    'era 4.9057 la tariffa a 4 cifre non impone
        Tabella_A(24, 15) = 4.59913
        Tabella_A(24, 16) = 4.29252    'era 4.2925 la tariffa a 4 cifre non impone
        Tabella_A(24, 17) = 3.99591
        Tabella_A(24, 18) = 3.6793
        Tabella_A(24, 19) = 3.58075    'era 3.58075 la tariffa a 4 cifre non impone
        Tabella_A(24, 20) = 3.46467    'era 3.4647 la tariffa a 4 cifre non impone
        Tabella_A(24, 21) = 3.34641    'era 3.3464 la tariffa a 4 cifre non impone
        Tabella_A(24, 22) = 3.20844
        Tabella_A(24, 23) = 3.16245    'era 3.1760 la tariffa a 4 cifre non impone
        Tabella_A(24, 24) = 2.777    'era 2.7949 la tariffa a 4 cifre non impone
        Tabella_A(24, 25) = 2.52295
        Tabella_A(24, 26) = 2.40688
        Tabella_A(24, 27) = 2.39374
        Tabella_A(24, 28) = 2.36964    'era 2.3696 la tariffa a 4 cifre non impone
        Tabella_A(24, 29) = 1.9747

        'Categoria 25
        Tabella_A(25, 1) = 30.96745    '4 cifre non imposta la tariffa a 3 cifre si.
        Tabella_A(25, 2) = 29.43441    'era 29.4344 la tariffa a 4 cifre non impone
        Tabella_A(25, 3) = 27.44145    'era 27.4415 la tariffa a 4 cifre non impone
        Tabella_A(25, 4) = 22.99563 '     4 non imposta la tariffa a 3 cifre si.
        Tabella_A(25, 5) = 19.00972    'era 19.0097 la tariffa a 4 cifre non impone
        Tabella_A(25, 6) = 17.17007    'era 17.1701 la tariffa a 4 cifre non impone
        Tabella_A(25, 7) = 15.63703    'era 15.6370 la tariffa a 4 cifre non impone
        Tabella_A(25, 8) = 15.33042
        Tabella_A(25, 9) = 14.7172
        Tabella_A(25, 10) = 14.10399    'era 14.1040 la tariffa a 4 cifre non impone
        Tabella_A(25, 11) = 13.49077    'era 13.4908 la tariffa a 4 cifre non impone
        Tabella_A(25, 12) = 10.42469    'era 10.4247 la tariffa a 4 cifre non impone
        Tabella_A(25, 13) = 8.89164
        Tabella_A(25, 14) = 8.27843    'era 8.2784 la tariffa a 4 cifre non impone
        Tabella_A(25, 15) = 7.81851    'era 7.8185 la tariffa a 4 cifre non impone
        Tabella_A(25, 16) = 7.3586
        Tabella_A(25, 17) = 7.05199    'era 7.0520 la tariffa a 4 cifre non impone
        Tabella_A(25, 18) = 6.74538    'era 6.7455 la tariffa a 4 cifre non impone
        Tabella_A(25, 19) = 6.41031    'era 6.4103 la tariffa a 4 cifre non impone
        Tabella_A(25, 20) = 6.19787    'era 6.1979 la tariffa a 4 cifre non impone
        Tabella_A(25, 21) = 5.98981    'era 5.9898 la tariffa a 4 cifre non impone
        Tabella_A(25, 22) = 5.7511    'era 5.7511 la tariffa a 4 cifre non impone
        Tabella_A(25, 23) = 5.65692    'era 5.6569 la tariffa a 4 cifre non impone
        Tabella_A(25, 24) = 4.97144    'era 4.9714 la tariffa a 4 cifre non impone
        Tabella_A(25, 25) = 4.51152
        Tabella_A(25, 26) = 4.31004    '4.292 x 3 cifre la tariffa NON imposta
        Tabella_A(25, 27) = 4.29252
        Tabella_A(25, 28) = 4.24214    'era 4.2421 la tariffa a 4 cifre non impone
        Tabella_A(25, 29) = 3.53512
        'Categoria 26 edilizia nel rurale edifici di pregio artistico
        Tabella_A(26, 1) = 35.75054    'era 35.7505 la tariffa a 4 cifre non impone
        Tabella_A(26, 2) = 33.88023    'era 33.8802 la tariffa a 4 cifre non impone
        Tabella_A(26, 3) = 31.73397    'era 31.733971 la tariffa a 4 cifre non impone
        Tabella_A(26, 4) = 27.13484    'era 27.13483 la tariffa a 4 cifre non impone
        Tabella_A(26, 5) = 22.68902    'era 22.68902 la tariffa a 4 cifre non impone
        Tabella_A(26, 6) = 20.23615    'era 20.23605 la tariffa a 4 cifre non impone
        Tabella_A(26, 7) = 19.31633    'era 19.3163 la tariffa a 4 cifre non impone
        Tabella_A(26, 8) = 18.70311    'era 18.7031 la tariffa a 4 cifre non impone
        Tabella_A(26, 9) = 17.47668    'era 17.4767 la tariffa a 4 cifre non impone
        Tabella_A(26, 10) = 16.40355    'era 6.4036 la tariffa a 4 cifre non impone
        Tabella_A(26, 11) = 15.33042    'era 15.3304 la tariffa a 4 cifre non impone
        Tabella_A(26, 12) = 12.26434
        Tabella_A(26, 13) = 10.27138
        'zona omogenea rossa aliquota 0,4 x l dovuta a livello statale e regionale per la fase 
        'con categoria singola. Fonte compensi e parcelle dell'area tecnica del Comune di Padova
        Tabella_A(26, 14) = 9.65816    'era 9.6582 la tariffa a 4 cifre non impone
        Tabella_A(26, 15) = 9.04495 '   9.0452 non imposta la tariffa a 3 cifre si.
        Tabella_A(26, 16) = 8.73834    'era 8.7383 la tariffa a 4 cifre non impone
        Tabella_A(26, 17) = 8.43173    'era 8.4318 la tariffa a 4 cifre non impone
        Tabella_A(26, 18) = 8.12512
        Tabella_A(26, 19) = 7.9105    'era 7.9105 la tariffa a 4 cifre non impone
        Tabella_A(26, 20) = 7.54257    'era 7.5426 la tariffa a 4 cifre non impone
        Tabella_A(26, 21) = 7.29728    'era 7.2972 la tariffa a 4 cifre non impone
        Tabella_A(26, 22) = 7.05199    'era 7.0520 la tariffa a 4 cifre non impone
        Tabella_A(26, 23) = 6.75634    'era 6.7563 la tariffa a 4 cifre non impone
        Tabella_A(26, 24) = 6.65778    'era 6.6578 la tariffa a 4 cifre non impone
        Tabella_A(26, 25) = 5.84965    'era 5.8496 la tariffa a 4 cifre non impone
        Tabella_A(26, 26) = 5.30871
        Tabella_A(26, 27) = 5.06342
        Tabella_A(26, 28) = 5.02837    'era 5.0284 la tariffa a 4 cifre non impone
        Tabella_A(26, 29) = 4.19031

        '************************************************************************************
        '* Tabella B degli onorari minimi degli architetti (determinazione del complesso
        '* coefficenti bi. Fonte: supplemento ordinarioGU (serie generale 235/2001)
        '* pag. 120.
        '************************************************************************************
        'zona omogenea gialla
        Tabella_B(1, 1) = 0.1
        ' Each zone column of Tabella_B also totals 1.00 over its ten rows. For zone 1: 0.1 + 0.02
        ' + 0.25 + 0.1 + 0.15 + 0.03 + 0.25 + 0 + 0.03 + 0.07 = 1.00. Row 8 is 0 in every zone
        ' except zone 6 (0.12), and zone 6 has 0 in rows 6 and 10 instead.
        Tabella_B(2, 1) = 0.02
        Tabella_B(3, 1) = 0.25
        Tabella_B(4, 1) = 0.1
        Tabella_B(5, 1) = 0.15
        Tabella_B(6, 1) = 0.03
        Tabella_B(7, 1) = 0.25
        Tabella_B(8, 1) = 0
        Tabella_B(9, 1) = 0.03
        Tabella_B(10, 1) = 0.07
        'Zona 2  
        Tabella_B(1, 2) = 0.12
        Tabella_B(2, 2) = 0.02
        Tabella_B(3, 2) = 0.28
        Tabella_B(4, 2) = 0.08
        Tabella_B(5, 2) = 0.2
        Tabella_B(6, 2) = 0.03
        Tabella_B(7, 2) = 0.2
        Tabella_B(8, 2) = 0
        Tabella_B(9, 2) = 0.02
        Tabella_B(10, 2) = 0.05
        'Zona 3
        Tabella_B(1, 3) = 0.08
        Tabella_B(2, 3) = 0.02
        Tabella_B(3, 3) = 0.28
        Tabella_B(4, 3) = 0.08
        Tabella_B(5, 3) = 0.04
        Tabella_B(6, 3) = 0.05
        Tabella_B(7, 3) = 0.35
        Tabella_B(8, 3) = 0
        Tabella_B(9, 3) = 0.03
        Tabella_B(10, 3) = 0.07
        'Zona 4
        Tabella_B(1, 4) = 0.12
        Tabella_B(2, 4) = 0.03
        Tabella_B(3, 4) = 0.22
        Tabella_B(4, 4) = 0.1
        Tabella_B(5, 4) = 0.08
        Tabella_B(6, 4) = 0.1
        Tabella_B(7, 4) = 0.15
        Tabella_B(8, 4) = 0
        Tabella_B(9, 4) = 0.15
        Tabella_B(10, 4) = 0.05
        'Zona 5
        Tabella_B(1, 5) = 0.08
        Tabella_B(2, 5) = 0.02
        Tabella_B(3, 5) = 0.18
        Tabella_B(4, 5) = 0.07
        Tabella_B(5, 5) = 0.05
        Tabella_B(6, 5) = 0.1
        Tabella_B(7, 5) = 0.2
        Tabella_B(8, 5) = 0
        Tabella_B(9, 5) = 0.2
        Tabella_B(10, 5) = 0.1
        'zona 6
        Tabella_B(1, 6) = 0.12
        Tabella_B(2, 6) = 0.03
        Tabella_B(3, 6) = 0.3
        Tabella_B(4, 6) = 0.07
        Tabella_B(5, 6) = 0.08
        Tabella_B(6, 6) = 0
        Tabella_B(7, 6) = 0.15
        Tabella_B(8, 6) = 0.12
        Tabella_B(9, 6) = 0.13
        Tabella_B(10, 6) = 0
        'zona 7 linee elettriche
        Tabella_B(1, 7) = 0.07
        Tabella_B(2, 7) = 0.03
        Tabella_B(3, 7) = 0.15
        Tabella_B(4, 7) = 0.12
        Tabella_B(5, 7) = 0.1
        Tabella_B(6, 7) = 0.08
        Tabella_B(7, 7) = 0.25
        Tabella_B(8, 7) = 0
        Tabella_B(9, 7) = 0.05
        Tabella_B(10, 7) = 0.15
        'zona 8 zona archeologica
        Tabella_B(1, 8) = 0.04
        Tabella_B(2, 8) = 0.01
        Tabella_B(3, 8) = 0.15
        Tabella_B(4, 8) = 0.05
        Tabella_B(5, 8) = 0.15
        Tabella_B(6, 8) = 0.1
        Tabella_B(7, 8) = 0.3
        Tabella_B(8, 8) = 0
        Tabella_B(9, 8) = 0.05
        Tabella_B(10, 8) = 0.15
        'zona 9
        Tabella_B(1, 9) = 0.1
        Tabella_B(2, 9) = 0.03
        Tabella_B(3, 9) = 0.15
        Tabella_B(4, 9) = 0.05
        Tabella_B(5, 9) = 0.12
        Tabella_B(6, 9) = 0.1
        Tabella_B(7, 9) = 0.25
        Tabella_B(8, 9) = 0
        Tabella_B(9, 9) = 0.05
        Tabella_B(10, 9) = 0.15
        'zona 10
        Tabella_B(1, 10) = 0.07
        Tabella_B(2, 10) = 0.03
        Tabella_B(3, 10) = 0.2
        Tabella_B(4, 10) = 0.05
        Tabella_B(5, 10) = 0.2
        Tabella_B(6, 10) = 0.1
        Tabella_B(7, 10) = 0.2
        Tabella_B(8, 10) = 0
        Tabella_B(9, 10) = 0.1
        Tabella_B(10, 10) = 0.05

        '************************************************************************************
        '* Tabella B4 degli onorari del geometra. E' presa Paragone dell'art. 16
        '********************************** 
        'Valori ordinari regionali
        B4(1, 0) = 0.5
        ' Column 0 holds thresholds rising from 0.5 to 1000, and the rows are meant to be read in
        ' that order.
        B4(2, 0) = 1
        B4(3, 0) = 5
        B4(4, 0) = 10
        B4(5, 0) = 20
        B4(6, 0) = 30
        B4(7, 0) = 40
        B4(8, 0) = 50
        B4(9, 0) = 60
        B4(10, 0) = 70
        B4(11, 0) = 80
        B4(12, 0) = 90
        B4(13, 0) = 100
        B4(14, 0) = 250
        B4(15, 0) = 500
        B4(16, 0) = 750
        B4(17, 0) = 1000


        ' Column 1 falls from 0.6 to 0.03 as the column 0 threshold rises.
        B4(1, 1) = 0.6
        B4(2, 1) = 0.4566
        B4(3, 1) = 0.2421
        B4(4, 1) = 0.1842
        B4(5, 1) = 0.1402
        B4(6, 1) = 0.1195
        B4(7, 1) = 0.1067
        B4(8, 1) = 0.0977
        B4(9, 1) = 0.0909
        B4(10, 1) = 0.0856
        B4(11, 1) = 0.0812
        B4(12, 1) = 0.0775
        B4(13, 1) = 0.0743
        B4(14, 1) = 0.0518
        B4(15, 1) = 0.0394
        B4(16, 1) = 0.0336
        B4(17, 1) = 0.03
        'Valori integrativi regionali
        B4(1, 2) = 2
        ' Each column 2 value is about 10/3 of the column 1 value in the same row: 0.6 becomes 2,
        ' 0.4566 becomes 1.5219, 0.03 becomes 0.1.
        B4(2, 2) = 1.5219
        B4(3, 2) = 0.8071
        B4(4, 2) = 0.6141
        B4(5, 2) = 0.4673
        B4(6, 2) = 0.3983
        B4(7, 2) = 0.3556
        B4(8, 2) = 0.3257
        B4(9, 2) = 0.3031
        B4(10, 2) = 0.2852
        B4(11, 2) = 0.2706
        B4(12, 2) = 0.2583
        B4(13, 2) = 0.2478
        B4(14, 2) = 0.1727
        B4(15, 2) = 0.1314
        B4(16, 2) = 0.112
        B4(17, 2) = 0.1

        '************************************************************************************
        '* Tabella C per il calcolo di bi (art. 21 nota 3). Fonte GU s.g. 105 18/4/2001
        '************************************************************************************
        'limite di cui alla nota 2
        c(1, 1) = 1000000
        ' The limits in column 1 rise from 1000000 at row 1 to 5000000000 at row 20.
        c(2, 1) = 2000000
        c(3, 1) = 3000000
        c(4, 1) = 5000000
        c(5, 1) = 10000000
        c(6, 1) = 15000000
        c(7, 1) = 20000000
        c(8, 1) = 30000000
        c(9, 1) = 40000000
        c(10, 1) = 50000000
        c(11, 1) = 60000000
        c(12, 1) = 70000000
        c(13, 1) = 80000000
        c(14, 1) = 90000000
        c(15, 1) = 100000000
        c(16, 1) = 150000000
        c(17, 1) = 200000000
        c(18, 1) = 300000000
        c(19, 1) = 500000000
        c(19, 1) = 500000000
        c(20, 1) = 5000000000#
        'aliquota prima classe
        c(1, 2) = 3.0661
        ' Both rate columns fall as the limit rises. In every row, the second-class rate is higher
        ' than the first: row 1 is 3.0661 against 3.9859, row 20 is 0.1252 against 0.1635.
        c(2, 2) = 2.6982
        c(3, 2) = 2.4529
        c(4, 2) = 2.1463
        c(5, 2) = 1.4717
        c(6, 2) = 1.0731
        c(7, 2) = 0.8892
        c(8, 2) = 0.6439
        c(9, 2) = 0.5519
        c(10, 2) = 0.4752
        c(11, 2) = 0.4293
        c(12, 2) = 0.3986
        c(13, 2) = 0.3833
        c(14, 2) = 0.3679
        c(15, 2) = 0.3526
        c(16, 2) = 0.279
        c(17, 2) = 0.2361
        c(18, 2) = 0.1901
        c(19, 2) = 0.1502
        c(20, 2) = 0.1252
        'aliquota seconda classe
        c(1, 3) = 3.9859
        c(2, 3) = 3.4953
        c(3, 3) = 3.1887
        c(4, 3) = 2.7901
        c(5, 3) = 1.901
        c(6, 3) = 1.3797
        c(7, 3) = 1.1651
        c(8, 3) = 0.8278
        c(9, 3) = 0.7052
        c(10, 3) = 0.6132
        c(11, 3) = 0.5519
        c(12, 3) = 0.5212
        c(13, 3) = 0.4906
        c(14, 3) = 0.4599
        c(15, 3) = 0.4446
        c(16, 3) = 0.3618
        c(17, 3) = 0.3066
        c(18, 3) = 0.2453
        c(19, 3) = 0.1962
        c(20, 3) = 0.1635
    End Sub


    '****************************************************************************************
    '*        Funzione di conversione delle dimensioni pagina da 1,8 in 1/100 "             *
    '****************************************************************************************
    Public Function mmY(ByVal d As Single) As Integer
        'discesa di 5 mm al piede della pagina
        mmY = 25.4 + (2908 - d) / 11.81154
    End Function

    '****************************************************************************************
    '*                          routines di gestione del registry                           *
    '****************************************************************************************

    Public Sub Registry()

        'contatore di accensione
        Exec_num = GetSetting("BELLANIX", "Setup", "Exe_no", 1)
        ' The run counter is read, incremented and written back on every call. A missing key reads
        ' as 1, so the first stored value is 2, and calling Registry twice in one session counts
        ' twice. All keys live under the application name "BELLANIX" in the current user's VB
        ' settings area of the registry.
        Exec_num = Exec_num + 1
        SaveSetting("BELLANIX", "Setup", "Exe_no", Exec_num)

        'scritto in modTarifaSave
        '----------------------------------------------------
        '   setup layout
        '----------------------------------------------------
        Try
            ' If the stored text can't be converted to the variable's type, the exception is
            ' swallowed and Auto_insert keeps whatever value it already held. The default True is
            ' passed to GetSetting as the text "True".
            Auto_insert = GetSetting("BELLANIX", "Layout", "Auto_insert", True)
        Catch ex As Exception

        End Try
        Try
            ' Same rule as Auto_insert: a value that can't be converted leaves Show_yellow
            ' unchanged.
            Show_yellow = GetSetting("BELLANIX", "Layout", "Yellow", True)
        Catch ex As Exception

        End Try
        ' The font name and size fall back to "Arial" and 10 only when their keys are missing.
        ' These two reads have no Try around them.
        fonte = GetSetting("BELLANIX", "Layout", "Font", "Arial")
        fonte_size = GetSetting("BELLANIX", "Layout", "FontSize", 10)
        ' The comparison is on text and is case-sensitive. Only the exact stored string "Vero"
        ' sets the flag. "True", "vero", or a missing key (where the default is returned as the
        ' text "False") leave it False, except for ShowSignature, where a missing key sets it.
        If GetSetting("BELLANIX", "Layout", "FontBold", False) = "Vero" Then
            fonte_bold = True
        Else
            fonte_bold = False
        End If
        If GetSetting("BELLANIX", "Layout", "FontItalic", False) = "Vero" Then
            fonte_italic = True
        Else
            fonte_italic = False
        End If
        If GetSetting("BELLANIX", "Layout", "NumPage", False) = "Vero" Then
            Inserisci_numpag = True
        Else
            Inserisci_numpag = False
        End If
        If GetSetting("BELLANIX", "Layout", "DocName", False) = "Vero" Then
            Inserisci_docname = True
        Else
            Inserisci_docname = False
        End If
        If GetSetting("BELLANIX", "Layout", "ShowMargins", False) = "Vero" Then
            Mostra_margini = True
        Else
            Mostra_margini = False
        End If
        If GetSetting("BELLANIX", "Layout", "ShowHelp", False) = "Vero" Then
            Mostra_help = True
        Else
            Mostra_help = False
        End If
        If GetSetting("BELLANIX", "Layout", "ShowDate", False) = "Vero" Then
            Mostra_data = True
        Else
            Mostra_data = False
        End If
        If GetSetting("BELLANIX", "Layout", "ShowSignature", "Vero") = "Vero" Then
            Mostra_certificazione = True
        Else
            Mostra_certificazione = False
        End If
    End Sub


    ''' <summary>
    ''' Builds the main window title from the product name, the application version and
    ''' Lavoro.Nome_file, and adds " (modificato)" when sessione_modificata is set.
    ''' </summary>
    Public Sub Intesta_sessione(ByVal f As String)
        'inserisce intestazione in Tariffa.frm
        If f <> "autosave.tp6" Then
            ' A call with exactly "autosave.tp6" leaves Nome_file as it was, so the title keeps
            ' showing the previous file name.
            Lavoro.Nome_file = f
        End If
        ' When demo is set, the title always uses the BELLANIX name, whatever sotto_versione
        ' holds.
        If demo Then
            frmTarifa.Text = "BELLANIX v. " & My.Application.Info.Version.ToString & " - " & Lavoro.Nome_file
        Else
            ' Only PRIVATI, CONSULTA_INGEGNERI and BELLANIX rebuild the text. For
            ' ORDINE_TORINO, PRIVATI_TORINO and NEUTRA the current title text is left as it is
            ' before the modified check.
            Select Case sotto_versione
                Case PRIVATI, CONSULTA_INGEGNERI
                    frmTarifa.Text = "COMPINT v. " & My.Application.Info.Version.ToString & " - " & Lavoro.Nome_file
                Case BELLANIX
                    frmTarifa.Text = "BELLANIX v. " & My.Application.Info.Version.ToString & " - " & Lavoro.Nome_file
            End Select
        End If
        ' The suffix is appended to whatever text the branches above left.
        If sessione_modificata Then frmTarifa.Text = frmTarifa.Text & " (modificato)"
    End Sub

    ''' <summary>
    ''' Asks for the removal of every parcel after the first in which no argomento has inserito set.
    ''' Parcel 1 is never a candidate, so the job always keeps at least one parcel. A parcel with no
    ''' argomenti at all counts as empty. The parcels are read from Lavoro.
    ''' </summary>
    Public Sub Elimina_parcelle_vuote(ByVal l As clsLavoro)
        'deve togliere le parcelle che hanno soltanto le spese generali da verificare le spese generali 
        'per vedere se sono stati lasciati dei valori
        Dim i As Integer, j As Integer
        Dim t As Boolean
        ' With a single parcel there is nothing to check.
        If Lavoro.parcelle.Count = 1 Then Exit Sub
        ' Runs from the last parcel down to 2. If a removal takes effect at once, only parcels
        ' already visited shift position, and the index passed in the macro still names the parcel
        ' just checked.
        For i = Lavoro.parcelle.Count To 2 Step -1
            t = False
            ' One argomento with inserito set is enough to keep the parcel. The loop continues
            ' after that, but the result can't change back.
            For j = 1 To Lavoro.parcelle.Item(i).argomenti.count
                If Lavoro.parcelle.Item(i).argomenti(j).inserito Then
                    t = True
                End If
            Next
            ' The removal is requested as macro text, e.g. "togli parcella 3 auto" for i = 3. i +
            ' 0 stays an Integer and & writes it as plain digits with no padding.
            If Not t Then Esegui_macro("togli parcella " & i + 0 & " auto")
        Next

    End Sub


    '****************************************************************************************
    '*     Routines di gestione numeri in lettere                                           *
    '****************************************************************************************
    Private Function Unita(ByVal k As Integer) As String
        ' Index 0 to 19 gives the word for that number, and 0 gives an empty string so it adds
        ' nothing when joined. Any index outside that range also returns "" instead of raising.
        Dim a() As String = {"", "uno", "due", "tre", "quattro", "cinque", "sei", "sette", "otto", "nove", "dieci", _
            "undici", "dodici", "tredici", "quattordici", "quindici", "sedici", "diciassette", "diciotto", "diciannove"}
        If k < 0 OrElse k > a.Length - 1 Then Return ""
        Return a(k)
    End Function

    Private Function Decine(ByVal k As Integer) As String
        ' The index is the tens digit. CalcolaLettere calls this only with 2 to 9, because 10 to
        ' 19 go through Unita.
        Dim a() As String = {"", "dieci", "venti", "trenta", "quaranta", "cinquanta", "sessanta", "settanta", "ottanta", "novanta"}
        If k < 0 OrElse k > a.Length - 1 Then Return ""
        Return a(k)
    End Function

    Private Function Migliaia(ByVal k As Integer) As String
        ' Index 0 is the units group and has no suffix. Indices 1 to 4 are the singular forms for
        ' groups 1 to 4, used when a group is exactly one. Indices 5 to 8 are the plural forms for
        ' the same groups, reached as group + 4. Indices 9 and 10 are reached only from groups 5
        ' and 6.
        Dim a() As String = {"", "mille", "unmilione", "unmiliardo", "millemiliardi", "mila", "milioni", "miliardi", "milamiliardi", "milamiliardi", "migliaiadimiliardi"}
        If k < 0 OrElse k > a.Length - 1 Then Return ""
        Return a(k)
    End Function

    'funzione pubblica
    Public Function CalcolaLettere(ByVal importo As Decimal) As String
        Dim importoLettere As String
        Dim ris As String = ""
        Dim i, n_migliaia As Integer
        Dim sEuro As String

        'non arrotondo a zero decimali peI dai miei conteggi esce da solo
        'il numero per 1251 X 2005 = 2506255 che non puoi arrotondare
        importoLettere = importo.ToString("0.00")
        ' The last two characters are always the cents, so sEuro is "/" plus two digits, e.g.
        ' "/05" for 3.05.
        sEuro = "/" & importoLettere.Substring(importoLettere.Length - 2)
        ' This drops the separator and the two cent digits: "1234.50" becomes "1234". The leading
        ' sign is removed next, so the groups see only digits, and "meno" is added back at the end
        ' from importo itself. Only an exact zero returns "zero/00" at once. A nonzero amount
        ' whose integer part is 0 gives "zero" before the slash, e.g. 0.5 gives "zero/50" and
        ' -0.5 gives "menozero/50".
        importoLettere = importoLettere.Substring(0, importoLettere.Length - 3)

        'gestione importi negativi
        If importoLettere.StartsWith("-") Then importoLettere = importoLettere.Substring(1)

        'gestione dello zero
        If importo = 0 Then Return "zero/00"

        'conversione della parte intera
        i = -1
        ' n_migliaia is the count of leftover digits in an incomplete leading group. Padding with
        ' zeros makes the length a multiple of three: "1234" has 4 Mod 3 = 1, so it becomes
        ' "001234" (length 4 + 3 - 1 = 6). No padding is added when the length is already 3, 6, 9
        ' and so on.
        n_migliaia = importoLettere.Length Mod 3
        'padding a multipli di tre
        If n_migliaia <> 0 Then importoLettere = importoLettere.PadLeft(importoLettere.Length + 3 - n_migliaia, "0"c)
        ' Each pass takes three characters from the right, and the loop ends when the string is
        ' empty. i starts at -1, so the first pass is group 0. Migliaia has names for groups 0 to
        ' 4, which covers integer parts below 10^15.
        Do Until importoLettere = ""
            i += 1
            Dim cent, dec, miglBase, migl As String
            Dim num As Integer
            Dim dec_num, cent_num As Integer
            'porto le cifre dell'importo nteo' da 0 a 999
            cent = ""
            miglBase = importoLettere.Substring(importoLettere.Length - 3)
            dec = ""
            importoLettere = importoLettere.Substring(0, importoLettere.Length - 3)
            ' The three characters are always digits at this point, so num is 0 to 999.
            num = Integer.Parse(miglBase)
            dec_num = num Mod 100
            ' "/" is floating division, but num - dec_num is a multiple of 100, so the value
            ' stored in the Integer is exact. For example, 234 gives dec_num 34 and cent_num 2.
            cent_num = (num - dec_num) / 100
            'conversione delle centinaia
            If cent_num <> 0 Then
                ' A single hundred is plain "cento", with no "uno" in front. From 2 to 9 the Unita
                ' word is put in front, so 200 gives "duecento".
                cent = "cento"
                If cent_num > 1 Then cent = Unita(cent_num) & cent
            End If
            'conversione delle decine
            If dec_num < 20 Then
                ' Values 0 to 19 each have their own word in Unita. Zero adds nothing, so 300
                ' stays "trecento" and a "000" group stays empty.
                cent &= Unita(dec_num)
            Else
                Dim u_num As Integer
                Dim d_num As Integer
                ' Splits 20 to 99 into tens and units, e.g. 34 gives d_num 3 and u_num 4. The
                ' division is exact for the same reason as above, and d_num is 2 to 9 here.
                u_num = dec_num Mod 10
                d_num = (dec_num - u_num) / 10
                cent &= Decine(d_num)
                dec = Unita(u_num)
                ' When the unit word starts with a vowel ("uno", "otto"), the tens word loses its
                ' final vowel: 21 gives "ventuno", 28 gives "ventotto", 91 gives "novantuno".
                If dec.StartsWith("u") OrElse dec.StartsWith("o") Then
                    'il caso particolare e' per l'otto che termina con o
                    If d_num <> 0 Then cent = cent.Substring(0, cent.Length - 1)
                End If
                cent &= dec
            End If
            'conversione delle parti maggiori di mille
            migl = Migliaia(i)
            ' A suffix is added only to a nonempty group above the units. An all-zero group
            ' therefore adds nothing: 2000500 gives "duemilionicinquecento", not a "mila" in the
            ' middle.
            If i > 0 AndAlso cent <> "" Then
                Dim master As Integer = i
                ' A group equal to exactly one drops its "uno" and uses the singular entries 1 to
                ' 4, so 1000 gives "mille" and 1000000 gives "unmilione". Any other group uses the
                ' plural entry four places further on (i + 4), so 2000 gives "duemila" and 5000000
                ' gives "cinquemilioni".
                If cent <> "uno" Then
                    'conversione in migliaia itere
                    master = master + 4
                    migl = Migliaia(master)
                    ' A group that ends in "uno" but is not just "uno" loses the final "o" before
                    ' the suffix: 21000 gives "ventunmila" and 31000000 gives "trentunmilioni".
                    If cent.EndsWith("uno") Then
                        cent = cent.Substring(0, cent.Length - 1)
                    End If
                Else
                    cent = ""
                End If
                cent &= migl
            End If
            ' Groups are read from the right, so each new group goes in front of the words already
            ' built.
            ris = cent & ris
        Loop
        If ris = "" Then ris = "zero"
        ' "meno" is joined with no space, and the sign is taken from the original amount rather
        ' than the formatted text.
        If importo < 0 Then ris = "meno" & ris
        Return ris & sEuro
    End Function

End Module
