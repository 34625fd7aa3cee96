Public Class ExpressionTest
    ''' <summary>What the amount boxes compute from the text typed (grouping dots already removed).</summary>
    <Theory>
    <InlineData("1000+250,5*2", 1501.0)>
    <InlineData("(300000+150000)/2", 225000.0)>
    <InlineData("10-4-3", 3.0)>
    <InlineData("-(2+3)*-2", 10.0)>
    <InlineData(" 12,25 ", 12.25)>
    <InlineData("", 0.0)>
    <InlineData("(1+2", 0.0)>
    <InlineData("1,2,3", 0.0)>
    <InlineData("2*/3", 0.0)>
    <InlineData("1/0", 0.0)>
    Public Sub TheAmountBoxesEvaluateWhatIsTyped(ByVal typed As String, ByVal expected As Double)
        Assert.Equal(expected, EvalExpression(CompileExpression(typed)), 6)
    End Sub
End Class
