' Removes or duplicates a parcella, then flags the session as modified and not autosaved.
' Duplication saves the parcella to a temporary autosave.tp6 file through a macro, reloads it into
' Lavoro, and then deletes the temporary files.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Module modTExec

    Sub T_Togli_parcella(ByVal d As clsLavoro, ByVal n As Integer, ByVal auto As String)
        ' The warning appears only when auto is empty and the parcella is flagged proint.
        If auto = "" And Lavoro.parcelle(n).proint Then
            frmMsg.Label1.Text = "La prestazione è parte di una progettazione integrale e coordinata. Verificate la coerenza delle altre prestazioni"
            frmMsg.ShowDialog()
        End If
        d.parcelle.Remove(n)
        sessione_modificata = True
        sessione_autosalvata = False
        Esegui_macro(".mostra riepilogo")
    End Sub

    Sub T_Copia_parcella(ByVal l As clsLavoro, ByVal num As Integer)
		
		Esegui_macro("salva parcella " & num & " autosave.tp6")
		Dim xmldoc As XmlDocument = New XmlDocument
		xmldoc.Load("autosave.tp6")
        DisplayXmlNode(xmldoc, Lavoro, False)
		' Marks the last parcella in the collection as a duplicate when macro(4) is non-empty.
		If macro(4) <> "" Then Lavoro.parcelle(Lavoro.parcelle.Count).duplicata = True
        sessione_modificata = True
        sessione_autosalvata = False
        ' Any error while deleting the temporary files is ignored.
        Try
            Kill("autosave.tp6")
        Catch
        End Try
        Try
            Kill("autosave.tp6.bak")
        Catch
        End Try
    End Sub

End Module
