' Writes one fee sheet (parcella) of a job to an XML session file, building the markup by hand
' with PrintLine on file number 1. Unless the target is the autosave file, it first stores the
' path in the job and the menu, and copies any existing file to a ".bak" beside it. It then writes
' a sessione element whose attributes hold client, professional, job and QE_ values, opens the
' parcella element selected by j, and hands its inner content to the writer for that parcella's
' type. The file is closed even on error, and the session is marked unmodified only after a
' successful write.
Option Strict Off
Option Explicit On
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Partial Module modXML
	
  ''' <summary>
  ''' j indexes lavoro.parcelle and picks the only parcella written, although the prestazioni
  ''' attribute counts every parcella in the job.
  ''' </summary>
  Public Sub T_Salva_parcella_in_XML(ByRef j As Integer, ByRef f As String, ByVal lavoro As clsLavoro)
    Dim c As Object '<<< 04-2012
    ' A save to autosave skips the renaming, the menu entry and the backup, so the job keeps its
    ' current file name.
    If Not f = "autosave.tp6" Then
      lavoro.Nome_file = f
      Push_menu(f)
      Try
        ' se esiste già f dovrei poterlo salvare come "...bak"
        If Dir(f) <> "" Then
          ' ATTENZIONEEEEEEEEEEEEEEEEEEEEEEEEEEEEEE
          File.Copy(f, f + ".bak", True)
        End If
      Catch
        ' If the backup copy fails, the error is passed to the caller before f is opened, so the
        ' existing file is left untouched and nothing is written.
        Throw
      End Try
    End If
    ' OpenMode.Output truncates f. The type writers called below are given no file handle and only
    ' lavoro and j, so file number 1 has to stay open until they return.
    FileOpen(1, f, OpenMode.Output)
    Try
    PrintLine(1, "<?xml version=""1.0"" ?>")
    PrintLine(1, "<!--  TARIFA v05.01 -->")
    ' Values are quoted by plain concatenation. Fields passed through XML_valido are converted
    ' first, while others, such as formula and descrizione_principale, go in unchanged.
    PrintLine(1, "<sessione data=""" & Now & """")
    PrintLine(1, " sottoversione=""" & sotto_versione & """")
    PrintLine(1, " prestazioni=""" & lavoro.parcelle.Count & """")
    PrintLine(1, " dati_com=""" & XML_valido(lavoro.Cliente.denominazione) & """")
    PrintLine(1, " titolo=""" & XML_valido(lavoro.Cliente.titolo) & """")
    PrintLine(1, " ente=""" & XML_valido(lavoro.Cliente.ente) & """")
    PrintLine(1, " indirizzo_com=""" & XML_valido(lavoro.Cliente.indirizzo) & """")
    PrintLine(1, " cap_com=""" & XML_valido(lavoro.Cliente.cap) & """")
    PrintLine(1, " localita_com=""" & XML_valido(lavoro.Cliente.località) & """")
    PrintLine(1, " fisco_com=""" & XML_valido(lavoro.Cliente.fisco) & """")
    PrintLine(1, " iva_com=""" & XML_valido(lavoro.Cliente.iva) & """")
    PrintLine(1, " delibera_com=""" & XML_valido(lavoro.Cliente.delibera) & """")
    PrintLine(1, " pubblico=""" & lavoro.Cliente.pubblico & """")
    PrintLine(1, " dati_prof=""" & XML_valido(lavoro.Professionista.denominazione) & """")
    PrintLine(1, " indirizzo_prof=""" & XML_valido(lavoro.Professionista.indirizzo) & """")
    PrintLine(1, " cap_prof=""" & XML_valido(lavoro.Professionista.cap) & """")
    PrintLine(1, " localita_prof=""" & XML_valido(lavoro.Professionista.località) & """")
    PrintLine(1, " fisco_prof=""" & XML_valido(lavoro.Professionista.fisco) & """")
    PrintLine(1, " iva_prof=""" & XML_valido(lavoro.Professionista.iva) & """")
    PrintLine(1, " albo_prof=""" & XML_valido(lavoro.Professionista.albo) & """")
    PrintLine(1, " num_albo=""" & lavoro.Professionista.num_iscrizione & """")
    PrintLine(1, " polizza_prof=""" & XML_valido(lavoro.Professionista.polizza) & """")
    PrintLine(1, " denominazione=""" & XML_valido(lavoro.Denominazione_lavoro) & """")
    PrintLine(1, " luogo=""" & XML_valido(lavoro.Luogo_lavoro) & """")
    PrintLine(1, " citta=""" & XML_valido(lavoro.città) & """")
    PrintLine(1, " provincia=""" & XML_valido(lavoro.provincia) & """")
    PrintLine(1, " indirizzo=""" & XML_valido(lavoro.indirizzo) & """")
    PrintLine(1, " costo_copia=""" & XML_valido(CStr(lavoro.costo_copia)) & """")
    ' The "0.00" format keeps two decimals, so 1234.5 is written as "1234.50", using the current
    ' culture's decimal separator.
    PrintLine(1, " importo_principale_euro=""" & Format(lavoro.eImporto_delle_opere, "0.00") & """")
    PrintLine(1, " formula=""" & lavoro.Formula_delle_opere & """")
    PrintLine(1, " classe_principale=""" & lavoro.Classe_categoria_principale & """")
    PrintLine(1, " descr_prestazioni=""" & XML_valido(lavoro.Descrizione_prestazioni) & """")
    PrintLine(1, " descrizione_principale=""" & lavoro.Descrizione_Classe_categoria_principale & """")
    ' vuoto and inserito are always read from the first parcella's OPE_OGGETTO argument, not from
    ' parcella j.
    PrintLine(1, " vuoto=""" & lavoro.parcelle(1).argomenti("OPE_OGGETTO").vuoto & """")
    PrintLine(1, " inserito=""" & lavoro.parcelle(1).argomenti("OPE_OGGETTO").inserito & """")
    '<<< 08-2014
    PrintLine(1, " QE_eiva4=""" & QE_eiva4 & """")
    PrintLine(1, " QE_eiva10=""" & QE_eiva10 & """")
    PrintLine(1, " QE_eiva20=""" & QE_eiva20 & """")
    PrintLine(1, " QE_esic=""" & QE_esic & """")
    PrintLine(1, " QE_eout=""" & QE_eout & """")
    '<<< 01 - 2011
    PrintLine(1, " etarget=""" & eobiettivo & """")
    PrintLine(1, " QE_eall=""" & QE_eall & """")
    PrintLine(1, " QE_eimp=""" & QE_eimp & """")
    PrintLine(1, " QE_eacq=""" & QE_eacq & """")
    PrintLine(1, " QE_ecom=""" & QE_ecom & """")
    PrintLine(1, " QE_eass=""" & QE_eass & """")
    '<<< 01 - 2011 correzione
    PrintLine(1, " QE_epub=""" & QE_epub & """")
    PrintLine(1, " QE_eacc=""" & QE_eacc & """")
    PrintLine(1, " QE_efac1=""" & QE_efac1 & """")
    PrintLine(1, " QE_efac2=""" & QE_efac2 & """")
    PrintLine(1, " QE_txt1=""" & QE_txt1 & """")
    ' The trailing ">" closes the sessione start tag, so every attribute line must come before
    ' this one.
    PrintLine(1, " QE_txt2=""" & QE_txt2 & """>")
    '>>> 08-2014
    ' dati delle parcelle
    PrintLine(1, "  <parcella tipo=""" & lavoro.parcelle(j).tipo & """" + ">")
    ' AttenzioneSE si aggiunge un tipo
    ' bisogna aggiungerlo qua sotto
    ' ***********************************************
    '<<< 04-2012
    c = lavoro.parcelle(j).tipo
    ' Each type is matched in both its plain and its OPE_ form, so "CTU" and "OPE_CTU" reach the
    ' same writer. A tipo matching no branch leaves the parcella element empty.
    If c = "PROGETTO" OrElse c = "OPE_PUBBLICO" Then
      T_Salva_parcella_progetto_in_XML(lavoro, j)
    ElseIf c = "PRIVATI" OrElse c = "OPE_PRIVATI" Then
      T_Salva_parcella_privati_in_XML(lavoro, j)
    ElseIf c = "GIUDIZIALI" OrElse c = "OPE_GIUDIZIALI" Then
      T_Salva_parcella_giudiziali_in_XML(lavoro, j)
    ElseIf c = "MISURA" OrElse c = "OPE_MISURA" Then
      T_Salva_parcella_misura_in_XML(lavoro, j)
    ElseIf c = "494" OrElse c = "OPE_494" Then
      T_Salva_parcella_494_in_XML(lavoro, j)
      '>>> 04-2012
    ElseIf c = "CTU" OrElse c = "OPE_CTU" Then
      T_Salva_parcella_CTU_in_XML(lavoro, j)
    End If
    '>>> 05 - 2010
    PrintLine(1, "  </parcella>")
    PrintLine(1, "</sessione>")
    Finally
      ' The file is closed even when a type writer throws.
      FileClose(1)
    End Try
    ' An exception raised above skips this line, so the session stays flagged as modified unless
    ' the whole file was written.
    sessione_modificata = False
  End Sub
End Module
