' Holds the state of one job as public fields, with no methods. Two nested structures group the
' registry details and the cost totals, and the parcelle Collection holds that job's entries.
' Nothing in the class keeps parcella_attiva or num_parcelle in step with that collection, so the
' code that writes them must do so.
Imports C1.C1Report

Public Class clsLavoro
    Public Nome_file As String
    ''' <summary>
    ''' Being a Structure, this is a value type: assigning Cliente to another variable copies its
    ''' fields, and its strings stay Nothing until set.
    ''' </summary>
    Public Structure tipo_anagrafica
        Dim denominazione, titolo, ente, indirizzo, cap, località, fisco, iva, delibera As String
        Dim pubblico As Boolean
        Dim albo As String
        Dim num_iscrizione As String
        Dim polizza As String
    End Structure

    ''' <summary>
    ''' Both fields share one layout but are separate copies, so changing one never affects the
    ''' other.
    ''' </summary>
    Public Cliente, Professionista As tipo_anagrafica


    Public Denominazione_lavoro As String
    Public Luogo_lavoro As String
    Public città, provincia, indirizzo As String

    Public Classe_categoria_principale As Integer
    Public Descrizione_prestazioni As String

    Public costo_copia As Decimal


    Public eImporto_delle_opere As Decimal
    Public Formula_delle_opere As String

    Public eImponibile As Decimal

    Public Descrizione_Classe_categoria_principale As String


    Public Data As String
    Public num_prest As Integer
    Public sv As Integer

    ''' <summary>
    ''' Also a value type, so every Decimal in QE starts at zero and txt1 and txt2 start as Nothing.
    ''' </summary>
    Structure tipo_qe
        Dim eIva4, eIva10, eIva20, eSic As Decimal
        Dim eOut As Decimal
        Dim eObiettivo, eAll As Decimal
        Dim eImp, eAcq, eCom, eAss As Decimal
        Dim ePub As Decimal
        Dim eAcc As Decimal
        Dim eFac1 As Decimal
        Dim txt1 As String
        Dim eFac2 As Decimal
        Dim txt2 As String
    End Structure
    Public QE As tipo_qe

    ''' <summary>
    ''' Created fresh with each instance; a Visual Basic Collection is indexed from 1, not 0.
    ''' </summary>
    Public parcelle As New Collection
    Public parcella_attiva As Integer
    Public argomento_attivo As String

    Public DM2001 As Boolean

    ''' <summary>
    ''' The bound 5 gives six elements, indices 0 to 5, and all start False.
    ''' </summary>
    Public fasi(5) As Boolean

    Public indice As Integer


    ''' <summary>
    ''' Sized like fasi, with six flags at indices 0 to 5.
    ''' </summary>
    Public F494(5) As Boolean

    Public num_parcelle As Integer

    Public singolo As Boolean
End Class
