' Declares giudiziali, a value-type record whose Dim fields are public: an integer number, a code
' string, a selection flag, category and description text, and eleven Double percentage fields
' covering areas from edilizia to territorio.
Partial Module modDorberel
    Public Structure giudiziali
        Dim numero As Integer
        Dim sigla As String
        Dim selezionata As Boolean
        Dim categoria As String
        Dim descrizione As String
        Dim perc_edilizia As Double
        Dim perc_strutture As Double
        Dim perc_strutture_0103 As Double
        Dim perc_impianti As Double
        Dim perc_impianti_A As Double
        Dim perc_impianti_B As Double
        Dim perc_viabilità As Double
        Dim perc_idraulica As Double
        Dim perc_tlc As Double
        Dim perc_paesaggio As Double
        Dim perc_territorio As Double
    End Structure
End Module
