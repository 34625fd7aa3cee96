''' <summary>
''' Public-field record of four strings plus the Integer albo_numero, with no logic.
''' </summary>
Public Class clsProfessionista
    Public denominazione, indirizzo, fisco, albo As String
    Public albo_numero As Integer
End Class
