' Loads a saved session from an XML file into the current job, first offering to save unsaved
' changes and, when prompting is allowed, to append to the current data rather than replace it.
' The sequence is: save prompt, file choice, existence check, Push_menu, optional clear, parsing
' through DisplayXmlNode, then the summary and session header. sto_leggendo_in_XML stays set from
' the existence check until parsing ends.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Xml
Partial Module modXML


    Public Sub T_Leggi_sessione_in_XML(ByVal f As String, ByVal chiedo As Boolean, ByVal muto As Boolean, ByVal file_attuale As clsLavoro)

        Dim carica As Boolean = True

        If sessione_modificata Then
            If chiedo = False Then
                ' Without prompting, unsaved changes are dropped: Risposta is set to False and no
                ' save dialog is shown.
                Risposta = False
            Else
                If sessione_modificata Then
                    frmSiNo.Label1.Text = "I dati sono stati modificati. Volete salvare il lavoro corrente ?"
                    frmSiNo.ShowDialog()
                    If Risposta Then
                        ' salvare sessione
                        ' The dialog's FileOk saves the job, on OK only (frmTarifa.sfd1_FileOk).
                        frmTarifa.sfd1.ShowDialog()
                    End If
                End If
            End If
        End If


        If f = "" Then
            If frmTarifa.ofd1.ShowDialog() = DialogResult.OK Then f = frmTarifa.ofd1.FileName
        End If

        sto_leggendo_in_XML = True

        If Dir(f) = "" Then
            frmMsg.Label1.Text = "Il file """ + f + """ non esiste"
            frmMsg.ShowDialog()
            sto_leggendo_in_XML = False
            Exit Sub
        End If

        If f = "" Then sto_leggendo_in_XML = False : Exit Sub

        ' autosave.tp6 is not passed to Push_menu, and further down it never becomes the job's
        ' file name.
        If f <> "autosave.tp6" Then Push_menu(f)

        ' Appending is offered only when prompting is allowed and the job holds more than one
        ' parcella; answering yes keeps the current data and marks the session modified.
        If chiedo And Lavoro.parcelle.Count > 1 Then
            frmSiNo.Label1.Text = "Volete aggiungere i dati alla sessione corrente ?"
            frmSiNo.ShowDialog()
            If Risposta Then
                carica = False
                sessione_modificata = True
            Else
                carica = True
            End If
        Else
            carica = True
        End If
        If carica Then
            Call Esegui_macro("cancella tutto")
            sessione_modificata = False
        End If

        Dim doc As New XmlDocument()
        ' A load error goes to Catch_error, but DisplayXmlNode still runs on the document as it
        ' stands.
        Try
            If Dir(f) <> "" Then
                doc.Load(f)
            End If
        Catch
            Catch_error("T_leggi_sessione_in_XML", Err)
        End Try

        Call DisplayXmlNode(doc, Lavoro, True)
        sto_leggendo_in_XML = False
        ' Each statement read was drawn by a command whose autosave caught the job half read.
        sessione_autosalvata = False

        Call Esegui_macro("mostra riepilogo")
        If f <> "autosave.tp6" Then file_attuale.Nome_file = f
        ' The session header is rewritten only when the data was replaced, not when it was
        ' appended.
        If carica Then Call Intesta_sessione(f)
    End Sub


End Module
