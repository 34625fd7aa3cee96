''' <summary>
''' The amount boxes take an expression, such as "1000+250,5*2" or "(300000+150000)/2": + - * / and
''' brackets, unary minus, the comma as decimal separator (the callers remove the grouping dots).
''' CompileExpression turns the text into postfix form, EvalExpression computes that form. "" is
''' worth 0, and so is a wrong expression or one without a finite result: neither function throws.
''' </summary>
Module modEspressioni
    Private testo As String
    Private pos As Integer
    Private uscita As List(Of String)

    ''' <summary>Postfix form of s, tokens separated by blanks ("~" is the unary minus); "" when s is wrong.</summary>
    Public Function CompileExpression(ByVal s As String) As String
        testo = If(s, "").Replace(" ", "")
        pos = 0
        uscita = New List(Of String)
        If testo = "" Then Return ""
        Try
            Espressione()
            If pos < testo.Length Then Return ""
            Return String.Join(" ", uscita)
        Catch ex As FormatException
            Return ""
        End Try
    End Function

    Public Function EvalExpression(ByVal s As String) As Double
        Dim pila As New Stack(Of Double)
        Dim a, b As Double
        If Trim(s) = "" Then Return 0
        Try
            For Each t As String In Split(Trim(s), " ")
                Select Case t
                    Case "~"
                        pila.Push(-pila.Pop())
                    Case "+", "-", "*", "/"
                        b = pila.Pop()
                        a = pila.Pop()
                        Select Case t
                            Case "+" : pila.Push(a + b)
                            Case "-" : pila.Push(a - b)
                            Case "*" : pila.Push(a * b)
                            Case "/" : pila.Push(a / b)
                        End Select
                    Case Else
                        pila.Push(Double.Parse(t, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture))
                End Select
            Next
            If pila.Count <> 1 Then Return 0
            a = pila.Pop()
            If Double.IsNaN(a) OrElse Double.IsInfinity(a) Then Return 0
            Return a
        Catch
            Return 0
        End Try
    End Function

    ' espressione := termine {(+|-) termine}
    Private Sub Espressione()
        Termine()
        While pos < testo.Length AndAlso (testo(pos) = "+"c OrElse testo(pos) = "-"c)
            Dim op As String = testo(pos)
            pos += 1
            Termine()
            uscita.Add(op)
        End While
    End Sub

    ' termine := fattore {(*|/) fattore}
    Private Sub Termine()
        Fattore()
        While pos < testo.Length AndAlso (testo(pos) = "*"c OrElse testo(pos) = "/"c)
            Dim op As String = testo(pos)
            pos += 1
            Fattore()
            uscita.Add(op)
        End While
    End Sub

    ' fattore := -fattore | (espressione) | numero con la virgola decimale
    Private Sub Fattore()
        If pos >= testo.Length Then Throw New FormatException()
        Select Case testo(pos)
            Case "-"c
                pos += 1
                Fattore()
                uscita.Add("~")
            Case "("c
                pos += 1
                Espressione()
                If pos >= testo.Length OrElse testo(pos) <> ")"c Then Throw New FormatException()
                pos += 1
            Case Else
                Dim inizio As Integer = pos
                While pos < testo.Length AndAlso ("0123456789,".IndexOf(testo(pos)) >= 0)
                    pos += 1
                End While
                Dim numero As String = testo.Substring(inizio, pos - inizio)
                If numero.Replace(",", "") = "" OrElse numero.IndexOf(","c) <> numero.LastIndexOf(","c) Then Throw New FormatException()
                uscita.Add(numero.Replace(",", "."))
        End Select
    End Sub

    ''' <summary>
    ''' Enter in an amount box of the row dialogs: the expression typed becomes its amount,
    ''' "1.234,56"; a negative amount is refused.
    ''' </summary>
    Public Sub Valuta_importo(ByVal t As TextBox)
        t.Text = Format(EvalExpression(CompileExpression(Substr(".", "", t.Text))), "#,##0.00")
        If dd(t.Text) < 0 Then
            frmMsg.Label1.Text = "Importo negativo non ammissibile"
            frmMsg.ShowDialog()
            t.Text = "0,00"
        End If
        t.SelectAll()
    End Sub
End Module
