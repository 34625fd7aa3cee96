' Holds the program's settings and session state as public module fields that the rest of the
' program shares, plus one routine that reports an error in a modal form.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop

Partial Module modCOMPENSI
	'PARAMETRI AUTOMATICI
	'importo per evitare il pagamento della ritenuta (fino a soglia compresa)
	Public soglia As Integer
	Public tipi_parcelle As New Collection
	Public demo As Boolean
	Public Lavoro As New clsLavoro
	Public Exec_num As Long
	Public io As New clsProfessionista
	Public parcelle_eliminate As Integer
	Public parcelle_invariate As Integer
	Public dati_inseriti As Boolean
	Public num_prestazioni_visibili As Integer
	Public larghezza_foglio As Long
	Public larghezza_minima As Long
	Public altezza_minima As Long
	Public prestazioni As New Collection
	Public fogli As New Collection
    Public Auto_insert As Boolean = True
    Public Show_yellow As Boolean = True
    Public chiedo As Boolean = True
    Public undo As Boolean = False
    Public fonte As String
    Public fonte_size As Integer
    Public fonte_bold As Boolean
    Public sessione_modificata As Boolean = False
    Public sessione_autosalvata As Boolean = False
    Public fonte_italic As Boolean
    Public Nome_file_temporaneo As String = ""
    Public inizio As Integer
    Public num_icone As Integer

    ''' <summary>
    ''' The VAT rate is stored as a fraction, not a percentage: an amount of 100 times 0.22 gives 22
    ''' of tax.
    ''' </summary>
    Public perc_iva As Double = 0.22
    Public margine_sinistro As String
    ''' <summary>
    ''' A VB array bound of 4 gives five slots, indexes 0 through 4; likewise macro(50) holds 51
    ''' strings.
    ''' </summary>
    Public Quattro_menu(4) As String
    Public Autofile As String
    Public macro(50) As String
    Public arg_selezionato As Integer = 0
    Public trans_start As System.Windows.Forms.MouseEventArgs
    Public trans_stop As System.Windows.Forms.MouseEventArgs
    Public time_start As Long
    Public time_stop As Long
    Public pix As Double
    Public AppWidth As Double
    Public Appheight As Double
    Public col As Integer
    Public no_word As Boolean = False
    ''' <summary>
    ''' This is set once, when the module is first initialized, so a later change to the system
    ''' setting is not picked up.
    ''' </summary>
    Public doubleclicktime As Long = Getdoubleclicktime()
    Public ww As New clsLavoro
    Public num_alias As Integer
    Public num_argomenti As Integer
    Public num_finestre As Integer
    Public max_parcelle As Integer
    Public foglio_attivo As String

    ''' <summary>
    ''' With Option Strict Off, err is late-bound, so an object without Number or Description fails
    ''' at run time. ShowDialog blocks the caller until frmMsg is closed.
    ''' </summary>
    Sub Catch_error(ByVal t As String, ByVal err As Object)
        frmMsg.Label1.Text = "Errore """ & t & " " & err.Number & " " & err.Description
        frmMsg.ShowDialog()
    End Sub

    Public rigaword As Integer
    Public tabellaword As Integer

End Module
