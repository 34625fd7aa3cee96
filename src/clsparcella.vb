''' <summary>
''' Holds every input and result for one fee calculation as public fields, with no methods, so
''' outside code sets and reads each value. Arrays are sized by upper bound, which gives
''' eImponibile_suddiviso 15 entries, prestazioni_giudiziali 104 and prestazioni_gara 130, each
''' indexed from zero. The argomenti Collection is created with each instance and is indexed from 1.
''' Complessità_giudiziale is the only number given a starting value, 0.5. Other numbers start at
''' zero, Booleans start False and strings start as Nothing, so code that reads them must cope with
''' unset text.
''' </summary>
Public Class clsParcella
    Public minP As Integer
    Public minY As Single

    Public argomenti As New Collection

    'g,c
    Public tipo As String
    Public indice As Integer
    Public descrizione As String
    Public oggetto As String
    Public riferimenti As String
    Public duplicata As Boolean

    Public eimponibile As Decimal
    Public eimponibile_per_ra As Decimal
    Public eimponibile_senza_spese As Decimal

    Public eImporto_delle_opere As Decimal
    Public eImponibile_Urbanistica As Decimal
    Public eImponibile_Preliminare As Decimal
    Public eImponibile_Definitivo As Decimal
    Public eImponibile_Esecutivo As Decimal
    Public eImponibile_DirezioneLavori As Decimal
    Public eImponibile_Altro As Decimal

    Public eImponibile_suddiviso(14) As Decimal

    Public eImporto_parziale As Decimal
    Public perc_parz As Double
    Public motivo_importo_parziale As Integer
    Public coordinamento As Boolean
    Public proint As Boolean
    Public percentuale As Double   'da 494 percentuale x calcolo onorario
    Public Percentuale_Importo_Linkato As Double
    Public Formula_delle_opere As String

    Public eonorario_base As Decimal
    Public etotale As Decimal
    Public ec4 As Decimal
    Public eInarcassa As Decimal
    Public eIva As Decimal
    Public eRitenuta As Decimal

    Public percentuale_spese_L143 As Double
    Public percentuale_spese_DM2001 As Double
    Public eSolo_spese As Decimal
    Public eSpese_documentate As Decimal


    Public spese_fattibilità_urbanistica As Decimal
    Public spese_preliminare As Decimal
    Public spese_definitivo As Decimal
    Public spese_esecutivo As Decimal
    Public spese_direzione_lavori As Decimal
    Public spese_altro As Decimal


    Public Classe_categoria As Integer
    Public Classe_giudiziale As Integer
    Public Classe_gara As Integer

    Public Complessità_giudiziale As Double = 0.5

    Public prestazioni_giudiziali(103) As Boolean
    Public prestazioni_gara(129) As Boolean

    Public num_addetti84 As Integer
    Public num_addetti85 As Integer
    Public num_addetti86 As Integer


    Public G_min As Double
    Public G_max As Double
    Public G As Double
    Public P As Double
    Public Descrizione_classe_categoria As String
    Public Indice_descrizione_classe_categoria As Integer
    Public colonna_B As Integer
    Public Classe_categoria_principale As Integer
    Public Descrizione_classe_categoria_principale As String

    Public percentuale_prestazione_completa As Double
    Public percentuale_fino_a_5mld As Double
    Public percentuale_oltre_5mld As Double

    Public giu_categoria As Integer   'per prestazioni giudiziali richiamo categoria
    Public Sconto As Double
    Public Sconto_su_tutto As Boolean
    Public Sconto_sulle_spese As Integer

    Public Fattore_parzializzazione As Double
    Public Parz_A As Integer
    Public Parz_B As Integer
    Public Parz_C As Integer
    Public Parz_CE As Integer
    Public Parz_D As Integer
    Public Parz_E As Integer
    Public Parz_F As Integer
    Public Parz_G As Integer
    Public Parz_G1 As Integer
    Public Parz_G2 As Integer
    Public Parz_H As Integer
    Public Parz_I As Integer
    Public Parz_L As Integer
    Public Parz_L1 As Integer
    Public Fattore_integrazione As Double
    Public Inte_M As Integer
    Public Inte_N As Integer
    Public Inte_O1 As Integer
    Public Inte_O2 As Integer
    Public Inte_O3 As Integer
    Public Inte_O4 As Integer
    Public Inte_O5 As Integer
    Public Inte_P As Integer
    Public Inte_Q As Integer
    Public Inte_R1 As Integer
    Public Inte_R2 As Integer
    Public Inte_R3 As Integer
    Public Inte_R4 As Integer
    Public Inte_S As Integer
    Public Inte_L2 As Integer
    Public Inte_L3 As Integer
    Public Inte_L4 As Integer
    Public Inte_L4_1 As Integer
    Public Inte_L4_2 As Integer
    Public Inte_L4_5 As Integer
    Public in_percentuale As Boolean

    Public num_direttori_operativi As Integer

    Public esistono_maggiorazioni As Boolean

    Public Magg_DL_impegnativa As Double

    Public art_21_1 As Double
    Public art_21_2 As Double
    Public art_21_3 As Double

    Public Tipo_di_intervento As Integer
    Public perc_magg_tipo_int As Double
    Public Classe_diversa_da_1a As Integer

    Public eContabilità As Decimal


    Public Percentuale_494 As Double

    Public Fasi_1 As Integer
    Public Fasi_2 As Integer
    Public Fasi_3 As Integer
    Public Fasi_4 As Integer
    Public Fasi_5 As Integer

    Public num_fasi_494 As Integer


    Public Magg_1 As Integer
    Public Magg_2 As Integer
    Public Magg_3 As Integer
    Public Magg_4 As Integer
    Public Magg_5 As Integer
    Public Magg_6 As Integer
    Public Magg_7 As Integer
    Public Magg_8 As Integer
    Public Magg_9 As Integer
    Public Magg_10 As Integer
    Public Magg_11 As Integer
    Public Magg_12 As Integer
    Public Magg_13 As Integer


    Public Tipo_CTU As Integer
End Class
