''' <summary>
''' Plain public-field record with no logic; abilitata stays False until it is set.
''' </summary>
Public Class clsTipoParcella
    Public chiave As String
    Public livello As Integer
    Public dida As String
    Public tipo As Integer
    Public descrizione As String
    Public abilitata As Boolean
End Class
