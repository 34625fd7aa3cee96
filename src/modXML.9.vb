' Saves the current session as XML to file f, using the legacy file-number I/O with the fixed
' number 1. A manual save first updates the job's file name, calls Push_menu and copies any
' existing file to a .bak copy; an autosave only sets a flag. A single sessione element then
' carries all job-level data as attributes: client, professional, job details, rates and the
' technical-economic values read from modTARIFA and modCOMPENSI. Each fee statement from index 2
' onward becomes a parcella child, whose body is written by a type-specific routine that must
' print to the same open file number 1 before the Finally block closes it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Module modXML

    '-------------------
    'Salva la sessione corrente (XML Versione 6.0)
    Public Sub T_Salva_sessione_in_XML(ByRef f As String, ByVal lavoro As clsLavoro)
        ' Loop index over lavoro.parcelle; it starts at 2 because element 1 is not written as a
        ' parcella.
        Dim i As Integer

        ' Only the exact name "autosave.tp6" counts as an autosave; any other name is handled as a
        ' manual save.
        If f <> "autosave.tp6" Then  'Salvataggio manuale da menu
            lavoro.Nome_file = f

            Push_menu(f)

            'File di backup
            Try
                'Copio ogni volta anche file di backup
                If Dir(f) <> "" Then System.IO.File.Copy(f, f & ".bak", True)
            Catch
            End Try
            ' The modified flag is cleared before the file is actually written.
            sessione_modificata = False
        Else
            ' An autosave leaves sessione_modificata unchanged, so the session still counts as
            ' unsaved for the user.
            sessione_autosalvata = True
        End If

        ' Output mode creates the file or truncates an existing one. The open comes before the
        ' Try, so if opening fails, FileClose is never reached.
        FileOpen(1, f, OpenMode.Output)
        Try

        ' Chr(34) is the double quote that wraps every attribute value.
        PrintLine(1, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " ?>")
        PrintLine(1, "<!--  TARIFA v06.01 -->")

        '----------------
        'Parcella Progetto
        PrintLine(1, "<sessione data=" & Chr(34) & Now & Chr(34))
        ' Each attribute gets its own line inside the still-open sessione start tag, which is only
        ' closed by the ">" after QE_txt2.
        PrintLine(1, " sottoversione=" & Chr(34) & modTARIFA.sotto_versione & Chr(34))
        ' The count includes element 1, so it is one more than the number of parcella elements
        ' written below.
        PrintLine(1, " prestazioni=" & Chr(34) & lavoro.parcelle.Count & Chr(34))
        PrintLine(1, " perc_iva=" & Chr(34) & modCOMPENSI.perc_iva & Chr(34))
        'committente
        PrintLine(1, " dati_com=" & Chr(34) & XML_valido(lavoro.Cliente.denominazione) & Chr(34))
        ' Free-text fields go through XML_valido, while flags, numbers, formula, class and the
        ' main class description are written as they are.
        PrintLine(1, " titolo=" & Chr(34) & XML_valido(lavoro.Cliente.titolo) & Chr(34))
        PrintLine(1, " ente=" & Chr(34) & XML_valido(lavoro.Cliente.ente) & Chr(34))
        PrintLine(1, " indirizzo_com=" & Chr(34) & XML_valido(lavoro.Cliente.indirizzo) & Chr(34))
        PrintLine(1, " cap_com=" & Chr(34) & XML_valido(lavoro.Cliente.cap) & Chr(34))
        PrintLine(1, " localita_com=" & Chr(34) & XML_valido(lavoro.Cliente.località) & Chr(34))
        PrintLine(1, " fisco_com=" & Chr(34) & XML_valido(lavoro.Cliente.fisco) & Chr(34))
        PrintLine(1, " iva_com=" & Chr(34) & XML_valido(lavoro.Cliente.iva) & Chr(34))
        PrintLine(1, " delibera_com=" & Chr(34) & XML_valido(lavoro.Cliente.delibera) & Chr(34))
        PrintLine(1, " pubblico=" & Chr(34) & lavoro.Cliente.pubblico & Chr(34))
        'professionista
        PrintLine(1, " dati_prof=" & Chr(34) & XML_valido(lavoro.Professionista.denominazione) & Chr(34))
        PrintLine(1, " indirizzo_prof=" & Chr(34) & XML_valido(lavoro.Professionista.indirizzo) & Chr(34))
        PrintLine(1, " cap_prof=" & Chr(34) & XML_valido(lavoro.Professionista.cap) & Chr(34))
        PrintLine(1, " localita_prof=" & Chr(34) & XML_valido(lavoro.Professionista.località) & Chr(34))
        PrintLine(1, " fisco_prof=" & Chr(34) & XML_valido(lavoro.Professionista.fisco) & Chr(34))
        PrintLine(1, " iva_prof=" & Chr(34) & XML_valido(lavoro.Professionista.iva) & Chr(34))
        PrintLine(1, " albo_prof=" & Chr(34) & XML_valido(lavoro.Professionista.albo) & Chr(34))
        PrintLine(1, " num_albo=" & Chr(34) & lavoro.Professionista.num_iscrizione & Chr(34))
        PrintLine(1, " polizza_prof=" & Chr(34) & XML_valido(lavoro.Professionista.polizza) & Chr(34))
        'lavoro
        PrintLine(1, " denominazione=" & Chr(34) & XML_valido(lavoro.Denominazione_lavoro) & Chr(34))
        PrintLine(1, " luogo=" & Chr(34) & XML_valido(lavoro.Luogo_lavoro) & Chr(34))
        PrintLine(1, " citta=" & Chr(34) & XML_valido(lavoro.città) & Chr(34))
        PrintLine(1, " provincia=" & Chr(34) & XML_valido(lavoro.provincia) & Chr(34))
        PrintLine(1, " indirizzo=" & Chr(34) & XML_valido(lavoro.indirizzo) & Chr(34))
        PrintLine(1, " costo_copia=" & Chr(34) & XML_valido(lavoro.costo_copia) & Chr(34))

        ' Only this amount is formatted explicitly, with two decimals, so 1234.5 is written as
        ' "1234.50"; the QE values use default conversion.
        PrintLine(1, " importo_principale_euro=" & Chr(34) & Format(lavoro.eImporto_delle_opere, "0.00") & Chr(34))
        PrintLine(1, " formula=" & Chr(34) & lavoro.Formula_delle_opere & Chr(34))
        PrintLine(1, " classe_principale=" & Chr(34) & lavoro.Classe_categoria_principale & Chr(34))
        PrintLine(1, " descr_prestazioni=" & Chr(34) & XML_valido(lavoro.Descrizione_prestazioni) & Chr(34))
        PrintLine(1, " descrizione_principale=" & Chr(34) & lavoro.Descrizione_Classe_categoria_principale & Chr(34))

        ' These flags come from the "OPE_OGGETTO" argument of element 1, so that element and key
        ' must exist, or the save fails.
        PrintLine(1, " vuoto=" & Chr(34) & lavoro.parcelle(1).argomenti("OPE_OGGETTO").vuoto & Chr(34))
        PrintLine(1, " inserito=" & Chr(34) & lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito & Chr(34))
        'quadri tecnico economici
        PrintLine(1, " QE_eiva4=" & Chr(34) & modTARIFA.QE_eiva4 & Chr(34))
        PrintLine(1, " QE_eiva10=" & Chr(34) & modTARIFA.QE_eiva10 & Chr(34))
        PrintLine(1, " QE_eiva20=" & Chr(34) & modTARIFA.QE_eiva20 & Chr(34))
        PrintLine(1, " QE_esic=" & Chr(34) & modTARIFA.QE_esic & Chr(34))
        PrintLine(1, " QE_eout=" & Chr(34) & modTARIFA.QE_eout & Chr(34))
        PrintLine(1, " etarget=" & Chr(34) & modTARIFA.eobiettivo & Chr(34))

        PrintLine(1, " QE_eall=" & Chr(34) & modTARIFA.QE_eall & Chr(34))
        PrintLine(1, " QE_eimp=" & Chr(34) & modTARIFA.QE_eimp & Chr(34))
        PrintLine(1, " QE_eacq=" & Chr(34) & modTARIFA.QE_eacq & Chr(34))
        PrintLine(1, " QE_ecom=" & Chr(34) & modTARIFA.QE_ecom & Chr(34))
        PrintLine(1, " QE_eass=" & Chr(34) & modTARIFA.QE_eass & Chr(34))
        PrintLine(1, " QE_epub=" & Chr(34) & modTARIFA.QE_epub & Chr(34))
        PrintLine(1, " QE_eacc=" & Chr(34) & modTARIFA.QE_eacc & Chr(34))
        PrintLine(1, " QE_efac1=" & Chr(34) & modTARIFA.QE_efac1 & Chr(34))
        PrintLine(1, " QE_efac2=" & Chr(34) & modTARIFA.QE_efac2 & Chr(34))
        PrintLine(1, " QE_txt1=" & Chr(34) & modTARIFA.QE_txt1 & Chr(34))
        ' The ">" here closes the sessione start tag opened above.
        PrintLine(1, " QE_txt2=" & Chr(34) & modTARIFA.QE_txt2 & Chr(34) & ">")

        'parcelle del lavoro
        For i = 2 To lavoro.parcelle.Count
            ' If parcelle holds only element 1, the loop body never runs and sessione has no
            ' children.
            PrintLine(1, "  <parcella tipo=" & Chr(34) & lavoro.parcelle(i).tipo & Chr(34) & ">")

            ' Old and "OPE_"-prefixed type names go to the same writer; a type not listed here
            ' leaves an empty parcella element.
            Select Case lavoro.parcelle(i).tipo
                Case "PROGETTO", "OPE_PUBBLICO"
                    T_Salva_parcella_progetto_in_XML(lavoro, i)

                Case "PRIVATI", "OPE_PRIVATI"
                    T_Salva_parcella_privati_in_XML(lavoro, i)

                Case "GIUDIZIALI", "OPE_GIUDIZIALI"
                    T_Salva_parcella_giudiziali_in_XML(lavoro, i)

                Case "MISURA", "OPE_MISURA"
                    T_Salva_parcella_misura_in_XML(lavoro, i)

                Case "494", "OPE_494"
                    T_Salva_parcella_494_in_XML(lavoro, i)

                Case "CTU", "OPE_CTU"
                    T_Salva_parcella_CTU_in_XML(lavoro, i)
            End Select

            PrintLine(1, "  </parcella>")
        Next

        ' Closes the root element opened at the sessione start tag.
        PrintLine(1, "</sessione>")

        Finally
            ' The file is closed even when a writer routine throws, which frees file number 1 for
            ' the next save.
            FileClose(1)
        End Try
    End Sub


End Module
