' PLACEHOLDER: to be written
Module modPlaceholder
    Public Function CompileExpression(ByVal s As String) As String
        Return s
    End Function
    Public Function EvalExpression(ByVal s As String) As Double
        Return Val(s)
    End Function
    Public Sub T_Aggiorna_parcella_giudiziali(ByVal dove As Integer, ByVal l As clsLavoro, ByVal num_parcella As Integer)
    End Sub
End Module
