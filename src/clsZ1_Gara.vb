''' <summary>
''' Public-field record of strings plus one Double G, with no behaviour or validation.
''' </summary>
Public Class clsZ1_Gara
    Public Categoria As String
    Public Destinazione_funzionale As String
    Public ID_opere As String

    Public Corr_143 As String
    Public Corr_1971 As String
    Public Corr_1991 As String

    Public Identificazione As String
    Public G As Double
End Class
