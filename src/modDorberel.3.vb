' Turns one semicolon-separated record into a clsZ1_Gara object and appends it to Z1_gara,
' skipping empty input.
Option Strict Off
Option Explicit On

Partial Module modDorberel


    Sub carica_classi_Z1_gara(ByVal t As String)
        Dim obj As New clsZ1_Gara
        Dim campi() As String

        ReDim campi(10)
        If t = "" Then Exit Sub
        ' The record needs at least ten fields, because index 9 is read below.
        campi = Split(t, ";")
        obj.Categoria = campi(3)
        obj.Destinazione_funzionale = campi(4)
        obj.Identificazione = campi(2)
        obj.ID_opere = campi(5)
        obj.G = CDbl(campi(9))

        Z1_gara.Add(obj)
        obj = Nothing
    End Sub

End Module
