' Holds only shared program state, with no methods: fixed-size arrays, flags and Fasi totals that
' other code reads and writes directly, so their bounds and types bind every caller.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.Office.Interop
Module Module1
    Structure torini
        Dim des As String    'OPERA
        Dim file As String   'NUMERO DEL MODULO Di RIFERIMENTO
        Dim val_Renamed As Decimal    'IMPORTO OPERE DI RIFERIMENTO
    End Structure
    Structure Fasi
        Dim fattibilità_urbanistica As Decimal
        Dim preliminare As Decimal
        Dim definitivo As Decimal
        Dim esecutivo As Decimal
        Dim direzione_lavori As Decimal
        Dim altro As Decimal
        Dim sicurezza As Decimal
    End Structure
    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this holds 31 rows (0 to 30) by 7 columns (0 to
    ''' 6).
    ''' </summary>
    Public tabella(30, 6) As Decimal
    ''' <summary>
    ''' Created when the module loads; a Visual Basic Collection is indexed from 1, not 0.
    ''' </summary>
    Public turin As Collection = New Collection()
    Public torino(30, 30) As torini
    Public torino_opere(30, 30) As torini
    Public tabella1(50, 13) As String
    Public tabella2(50, 13) As String
    Public dati(30, 74) As String
    Public sto_rimuovendo_tutto, sto_esportando_ad_excel, sto_esportando_a_word, silent, Senza_handle, rebate_alert, fermati As Boolean
    ''' <summary>
    ''' In each "a, b As T" group every name takes type T, so hea_fonte and temp_dir are String, and
    ''' prevX, prevY and ttt are Long.
    ''' </summary>
    Public hea_fonte, temp_dir, Autore As String, hea_fonte_size, twips, hea_side, torino_attuale, num_torino, n_parcelle, n_riga, i_dati As Integer, prevX, prevY, ttt As Long, c110, sic_dati As Integer, hea_fonte_bold, hea_fonte_italic, stop_tip As Boolean, ex As Object, oRoot As Object, Inserisci_numpag, Inserisci_docname, Mostra_margini, Mostra_data, Mostra_certificazione, Mostra_intestazione, Mostra_help As Boolean
    Public tot, Sconto, spese, [base] As Fasi
    Public separatore_decimale As String
    Public nome As String
    Public IVA As String
    Public problemi As Integer
    Public Const cambio As Double = 1936.27
End Module
