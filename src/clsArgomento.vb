''' <summary>
''' Plain data holder with only public fields and no logic; every value starts at its type default.
''' </summary>
Public Class clsArgomento
        Public Indice As Integer
        Public Key As String
        Public Testo As String
        Public ToolTip As String
        Public Tipo As Integer
        Public Vuoto As Boolean
        Public Inserito As Boolean
        Public minP As Integer
        Public minY As Single
End Class
