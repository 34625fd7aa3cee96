' PLACEHOLDER: to be written
Module modPlaceholder
    Public Function CompileExpression(ByVal s As String) As String
        Return s
    End Function
    Public Function EvalExpression(ByVal s As String) As Double
        Return Val(s)
    End Function
End Module
