Public Class clsPrestazione
        Public super_fase As String
        Public fase As String
        Public sigla As String    '143 tab2 --> 81
        Public descrizione As String
        ''' <summary>
        ''' The bound is inclusive, so there are nine values, indices 0 to 8.
        ''' </summary>
        Public q(8) As Double     '8 parziali colonne e 8 colonna T
End Class
