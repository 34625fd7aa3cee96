' Shared module-wide state: fixed giudiziali arrays, a Collection, and selected-category strings.
Partial Module modDorberel
    ''' <summary>
    ''' Upper bound 103 gives 104 slots, indexed 0 through 103.
    ''' </summary>
    Public prestazioni_giudiziali(103) As giudiziali
    Public categoria_giudiziale_selezionata As String

    Public Z1_gara As New Collection
    Public Z2_gara(129) As giudiziali
    Public categoria_gara_selezionata As String

End Module
