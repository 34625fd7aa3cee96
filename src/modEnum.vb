''' <summary>
''' String and number helpers: parsing that treats blank as zero, substring replacement, and
''' rounding to cents.
''' </summary>
Module modEnum
    Public Function dd(ByVal t As String) As Double
        If t = "" Then Return 0
        Return CDbl(t)
    End Function

    Public Function Substr(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String) As String
        Dim c As String = ""
        Dim b As Long
        For b = 1 To Len(t3)
            If Mid$(t3, b, Len(t1)) = t1 Then
                c += t2
                b = b + Len(t1) - 1
            Else
                c += Mid$(t3, b, 1)
            End If
        Next b
        Return c
    End Function

    ''' <summary>
    ''' Adds half a cent, then truncates: 2.345 gives 2.35 and 2.344 gives 2.34.
    ''' </summary>
    Function Euro(ByVal l As Decimal) As Decimal
        Return (Fix((l + 0.005) * 100)) / 100
    End Function
End Module
