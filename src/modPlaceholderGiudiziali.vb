' PLACEHOLDER: to be written
Partial Module modTExec
    Public Sub T_Aggiorna_parcella_giudiziali(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
    End Sub
End Module
