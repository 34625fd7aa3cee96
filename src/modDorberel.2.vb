' Feeds a fixed table of 265 rows to carica_classi_Z1_gara, one call per row, each row being a
' single semicolon-separated string of ten fields. The module keeps no state of its own here, and
' the rows reach the rest of the program only through that loader. The only order this code sets
' is the order of calls, which ascends by the first field. Rows come in groups: consecutive rows
' share a group number in the second field and, within a group, the same code, class fields and
' trailing decimal, so most rows differ only in id and description.
Partial Module modDorberel

    ''' <summary>
    ''' Runs straight through with no branching, no error handling and no return value. If
    ''' carica_classi_Z1_gara throws on a row, the rows after it are never passed, while the rows
    ''' before it have already been handed over. Nothing is cleared first, so a second call hands
    ''' all 265 rows over again; whether that duplicates them is up to carica_classi_Z1_gara.
    ''' Changing the table means editing these literals, since no file or query lies behind them.
    ''' </summary>
    Public Sub carica_Z1_Opere_gara()

        ' This row shows the ten fields: id 1, group 1, the description, the upper-case category
        ' EDILIZIA, a destination text, the code E.01, the value 'I/a  I/b', the value 'I/b', an
        ' empty ninth field and the decimal 0,65. The decimal is written with a comma, so reading
        ' it with a culture that uses a dot as the decimal mark would not give 0.65.
        carica_classi_Z1_gara("1;1;Edifici agricoli di tipo semplice;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        ' Rows 2 to 6 repeat every field of row 1 except the id and the description, so group 1
        ' holds six rows, ids 1 to 6, all on code E.01 with 0,65.
        carica_classi_Z1_gara("2;1;Tettoie agricole;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("3;1;Depositi agricoli;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("4;1;Ricoveri agricoli;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("5;1;Edifici industriali di tipo semplice;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("6;1;Edifici artigianali di tipo semplice;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.01;I/a  I/b;I/b;;0,65")
        ' Id 7 opens group 2. The code moves to E.02, the seventh field becomes 'I/c' and the
        ' decimal rises to 0,95, while the category, destination and eighth field stay as in group
        ' 1. Groups 1 and 2 share a destination, so the destination alone does not identify a
        ' group.
        carica_classi_Z1_gara("7;2;Edifici agricoli complessi;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.02;I/c;I/b;;0,95")
        carica_classi_Z1_gara("8;2;Edifici industriali complessi;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.02;I/c;I/b;;0,95")
        carica_classi_Z1_gara("9;2;Edifici artigianali complessi;EDILIZIA;Insediamenti Produttivi Agricoltura Industria Artigianato;E.02;I/c;I/b;;0,95")
        ' Id 10 opens group 3 with a new destination that itself contains a comma. Only the
        ' semicolon separates fields here. Splitting this row on commas instead would give three
        ' pieces, cutting the destination after 'Alberghiera' and splitting the decimal 0,95 into
        ' '0' and '95'.
        carica_classi_Z1_gara("10;3;Ostelli;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("11;3;Pensioni;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("12;3;Case albergo;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("13;3;Ristoranti;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("14;3;Motel;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("15;3;Stazioni di servizio;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("16;3;Negozi di tipo semplice;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        carica_classi_Z1_gara("17;3;Mercati coperti di tipo semplice;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.03;I/c;I/b;;0,95")
        ' Group 4 (ids 18 to 21, code E.04) keeps the destination of group 3 but uses 'I/d' and
        ' 1,20. Across the E rows the decimals 0,65, 0,95, 1,15, 1,20 and 1,55 occur, and a row's
        ' decimal follows its group, not its position in the list.
        carica_classi_Z1_gara("18;4;Alberghi;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.04;I/d;I/b;;1,20")
        carica_classi_Z1_gara("19;4;Villaggi turistici;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.04;I/d;I/b;;1,20")
        carica_classi_Z1_gara("20;4;Mercati di tipo complesso;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.04;I/d;I/b;;1,20")
        carica_classi_Z1_gara("21;4;Centri commerciali;EDILIZIA;Industria Alberghiera, Turismo e Commercio e Servizi per la Mobilità;E.04;I/d;I/b;;1,20")
        ' Group 5 returns to 0,65 and to the seventh field 'I/a  I/b', which has two spaces
        ' between its parts. Splitting that value on a single space gives three pieces, the middle
        ' one empty.
        carica_classi_Z1_gara("22;5;Edifici semplici;EDILIZIA;Residenza;E.05;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("23;5;Pertinenze di edifici;EDILIZIA;Residenza;E.05;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("24;5;Autorimesse semplici;EDILIZIA;Residenza;E.05;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("25;5;Edifici provvisori semplici;EDILIZIA;Residenza;E.05;I/a  I/b;I/b;;0,65")
        ' Group 6 (ids 26 and 27, code E.06) pairs 'I/c' with 0,95, the same pair as groups 2 and
        ' 3, so the class field and the decimal together still do not pick out one code.
        carica_classi_Z1_gara("26;6;Edilizia residenziale di tipo corrente;EDILIZIA;Residenza;E.06;I/c;I/b;;0,95")
        carica_classi_Z1_gara("27;6;Edilizi residenziale con tipologia standardizzata;EDILIZIA;Residenza;E.06;I/c;I/b;;0,95")
        ' Group 7 closes the Residenza destination with two rows on E.07 and 1,20, which gives
        ' that destination three different decimals across groups 5 to 7.
        carica_classi_Z1_gara("28;7;Edilizia residenziale di tipo pregiato;EDILIZIA;Residenza;E.07;I/d;I/b;;1,20")
        carica_classi_Z1_gara("29;7;Edilizia residenziale con tipologie diversificate;EDILIZIA;Residenza;E.07;I/d;I/b;;1,20")
        ' Ids 30 to 37 form group 8 under a new destination. All eight rows carry E.08, 'I/c' and
        ' 0,95.
        carica_classi_Z1_gara("30;8;Sedi di Aziende Sanitarie;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("31;8;Distretti sanitari;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("32;8;Ambulatori di base;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("33;8;Asili nido;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("34;8;Scuole materne;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("35;8;Scuole elementari;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("36;8;Scuole secondarie di primo grado fino a 24 classi;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        carica_classi_Z1_gara("37;8;Scuole secondarie di secondo grado fino a 25 classi;EDILIZIA;Sanità, Istruzione, Ricerca;E.08;I/c;I/b;;0,95")
        ' Group 9 has 1,15, while group 10 below has 1,20, although both use 'I/d' and the same
        ' destination. The decimal is therefore tied to the code and cannot be derived from the
        ' seventh field.
        carica_classi_Z1_gara("38;9;Scuole secondarie di primo grado oltre 24 classi;EDILIZIA;Sanità, Istruzione, Ricerca;E.09;I/d;I/b;;1,15")
        carica_classi_Z1_gara("39;9;Istituti scolastici superiori oltre 25 classi;EDILIZIA;Sanità, Istruzione, Ricerca;E.09;I/d;I/b;;1,15")
        carica_classi_Z1_gara("40;9;Case di cura;EDILIZIA;Sanità, Istruzione, Ricerca;E.09;I/d;I/b;;1,15")
        ' Group 10 runs from id 41 to id 48: eight rows on E.10.
        carica_classi_Z1_gara("41;10;Poliambulatori;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("42;10;Ospedali;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("43;10;Istituti di ricerca;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("44;10;Centri di riabilitazione;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("45;10;Poli scolastici;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("46;10;Università;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("47;10;Accademie (didattica);EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        carica_classi_Z1_gara("48;10;Istituti di ricerca universitaria;EDILIZIA;Sanità, Istruzione, Ricerca;E.10;I/d;I/b;;1,20")
        ' Group 11 starts another destination that contains commas and has eleven rows, ids 49 to
        ' 59, on E.11 with 0,95. Descriptions in this group contain apostrophes, as in id 58, so
        ' the text fields are not free of quote characters.
        carica_classi_Z1_gara("49;11;Padiglioni provvisori per esposizioni;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("50;11;Opere cimiteriali di tipo normale;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("51;11;Colombari;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("52;11;Ossari;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("53;11;Loculari;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("54;11;Edicole funerarie semplici;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("55;11;Case parrocchiali;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("56;11;Oratori;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("57;11;Stabilimenti balneari;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("58;11;Aree ed attrezzature per lo sport all'aperto di tipo semplice;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        carica_classi_Z1_gara("59;11;Campi sportivi e servizi annessi di tipo semplice;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.11;I/c;I/b;;0,95")
        ' Group 12 (ids 60 to 63) carries 1,15 like group 9, so two codes under different
        ' destinations can share a decimal.
        carica_classi_Z1_gara("60;12;Aree ed attrezzature per lo sport all'aperto di tipo complesso;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.12;I/d;I/b;;1,15")
        carica_classi_Z1_gara("61;12;Campi sportivi e servizi annessi di tipo complesso;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.12;I/d;I/b;;1,15")
        carica_classi_Z1_gara("62;12;Palestre;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.12;I/d;I/b;;1,15")
        carica_classi_Z1_gara("63;12;Piscine coperte;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.12;I/d;I/b;;1,15")
        ' Group 13 is the largest E group: seventeen rows, ids 64 to 80, all on E.13 with 'I/d'
        ' and 1,20.
        carica_classi_Z1_gara("64;13;Biblioteche;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("65;13;Cinema;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("66;13;Teatri;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("67;13;Pinacoteche;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("68;13;Centri culturali;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("69;13;Sedi congressuali;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("70;13;Auditorium;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("71;13;Musei;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("72;13;Gallerie d'arte;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("73;13;Discoteche;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("74;13;Studi radiofonici o televisivi;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("75;13;Studi produzione cinematografica;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("76;13;Opere cimiteriali di tipo monumentale;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("77;13;Monumenti commemorativi;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("78;13;Palasport;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("79;13;Stadi;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        carica_classi_Z1_gara("80;13;Chiese;EDILIZIA;Cultura, Vita Sociale, Sport, Culto;E.13;I/d;I/b;;1,20")
        ' Groups 14 and 15 have one row each (ids 81 and 82), so a group can be a single row.
        ' Their destination text holds both commas and an apostrophe.
        carica_classi_Z1_gara("81;14;Edifici provvisori di modesta importanza a servizio di caserme;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.14;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("82;15;Caserme con corredi tecnici di importanza corrente;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.15;I/c;I/b;;0,95")
        ' Group 16 covers ids 83 to 93, eleven rows on E.16 with 1,20. It includes a second
        ' Caserme row (id 92) whose wording and code differ from id 82.
        carica_classi_Z1_gara("83;16;Sedi ed Uffici di Società ed Enti;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("84;16;Sedi ed Uffici comunali;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("85;16;Sedi ed Uffici provinciali;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("86;16;Sedi ed Uffici regionali;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("87;16;Sedi ed Uffici ministeriali;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("88;16;Preture;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("89;16;Tribunali;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("90;16;Palazzi di giustizia;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("91;16;Penitenziari;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("92;16;Caserme con corredi tecnici di importanza maggiore;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        carica_classi_Z1_gara("93;16;Questure;EDILIZIA;Sedi amministrative, giudiziarie, delle forze dell'ordine;E.16;I/d;I/b;;1,20")
        ' Groups 17 to 19 share one destination and step through 0,65, 0,95 and 1,20, with the
        ' seventh field going 'I/a  I/b', 'I/c', 'I/d'. This is the same progression as groups 5
        ' to 7.
        carica_classi_Z1_gara("94;17;Verde ed opere di arredo urbano semplici;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.17;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("95;17;Verde ed opere di arredo pertinenziali agli edifici;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.17;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("96;17;Verde ed opere di arredo pertinenziali alla viabilità;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.17;I/a  I/b;I/b;;0,65")
        carica_classi_Z1_gara("97;17;Campeggi;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.17;I/a  I/b;I/b;;0,65")
        ' Group 18 spans ids 98 to 101 on E.18.
        carica_classi_Z1_gara("98;18;Arredamenti con elementi acquistati dal mercato;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.18;I/c;I/b;;0,95")
        carica_classi_Z1_gara("99;18;Giardini;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.18;I/c;I/b;;0,95")
        carica_classi_Z1_gara("100;18;Parchi gioco;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.18;I/c;I/b;;0,95")
        carica_classi_Z1_gara("101;18;Piazze e spazi pubblici all'aperto;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.18;I/c;I/b;;0,95")
        ' Group 19 spans ids 102 to 106 on E.19.
        carica_classi_Z1_gara("102;19;Arredamenti con elementi singolari;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.19;I/d;I/b;;1,20")
        carica_classi_Z1_gara("103;19;Parchi urbani;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.19;I/d;I/b;;1,20")
        carica_classi_Z1_gara("104;19;Parchi ludici attrezzati;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.19;I/d;I/b;;1,20")
        carica_classi_Z1_gara("105;19;Giardini e piazze storiche;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.19;I/d;I/b;;1,20")
        carica_classi_Z1_gara("106;19;Opere di riqualificazione paesaggistica e ambientale di aree urbane;EDILIZIA;Arredi, Forniture, Aree esterne pertinenziali allestite;E.19;I/d;I/b;;1,20")
        ' Group 20 opens the last EDILIZIA destination with three rows on E.20 and 0,95.
        carica_classi_Z1_gara("107;20;Manutenzione straordinaria di edifici e manufatti esistenti;EDILIZIA;Edifici e manufatti esistenti;E.20;I/c;I/b;;0,95")
        carica_classi_Z1_gara("108;20;Ristrutturazioni di edifici e manufatti esistenti;EDILIZIA;Edifici e manufatti esistenti;E.20;I/c;I/b;;0,95")
        carica_classi_Z1_gara("109;20;Riqualificazioni di edifici e manufatti esistenti;EDILIZIA;Edifici e manufatti esistenti;E.20;I/c;I/b;;0,95")
        ' The descriptions of group 21 contain a slash in '42/2004'. The slash also appears inside
        ' the seventh and eighth fields, so it is ordinary text and not a separator.
        carica_classi_Z1_gara("110;21;Manutenzione straordinaria di edifici e manufatti di interesse storico artistico non soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.21;I/d;I/b;;1,20")
        carica_classi_Z1_gara("111;21;Restauro di edifici e manufatti di interesse storico artistico non soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.21;I/d;I/b;;1,20")
        carica_classi_Z1_gara("112;21;Ristrutturazione di edifici e manufatti di interesse storico artistico non soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.21;I/d;I/b;;1,20")
        carica_classi_Z1_gara("113;21;Riqualificazione di edifici e manufatti di interesse storico artistico non soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.21;I/d;I/b;;1,20")
        ' Group 22 is the only group whose seventh field is 'I/e', and it carries 1,55, the
        ' largest decimal in the whole table. Its four rows, ids 114 to 117, end the E codes.
        carica_classi_Z1_gara("114;22;Manutenzione di edifici e manufatti di interesse storico artistico di particolare importanza o soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.22;I/e;I/b;;1,55")
        carica_classi_Z1_gara("115;22;Restauro di edifici e manufatti di interesse storico artistico di particolare importanza o soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.22;I/e;I/b;;1,55")
        carica_classi_Z1_gara("116;22;Risanamento conservativo, riqualificazione di edifici e manufatti di interesse storico artistico di particolare importanza o soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.22;I/e;I/b;;1,55")
        carica_classi_Z1_gara("117;22;Riqualificazione di edifici e manufatti di interesse storico artistico di particolare importanza o soggetti a tutela DLGS 42/2004;EDILIZIA;Edifici e manufatti esistenti;E.22;I/e;I/b;;1,55")
        ' Id 118 switches the category to STRUTTURE with group 23 and code S.01. Group numbers
        ' keep counting on from 22 while the code's number restarts at 01, so the group number
        ' matches the code's number only for E.01 to E.22.
        carica_classi_Z1_gara("118;23;Strutture o parti di strutture in cemento armato, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.01;I/f;I/b;;0,70")
        carica_classi_Z1_gara("119;23;Riparazione o intervento locale di strutture in cemento armato, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.01;I/f;I/b;;0,70")
        carica_classi_Z1_gara("120;23;Verifiche strutturali relative a strutture in cemento armato, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.01;I/f;I/b;;0,70")
        carica_classi_Z1_gara("121;23;Ponteggi, centinature e strutture provvisionali di durata inferiore a due anni;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.01;I/f;I/b;;0,70")
        ' Group 24 (S.02) is the first where the eighth field is 'III' instead of 'I/b'. Its
        ' decimal, 0,50, is lower than that of group 23, so decimals do not rise with the code
        ' within a category.
        carica_classi_Z1_gara("122;24;Strutture o parti di strutture in muratura, legno, metallo, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.02;IX/a;III;;0,50")
        carica_classi_Z1_gara("123;24;Riparazione o intervento locale di strutture in muratura, legno, metallo, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.02;IX/a;III;;0,50")
        carica_classi_Z1_gara("124;24;Verifiche trutturali relative a strutture in muratura, legno, metallo, non soggette ad azioni sismiche;STRUTTURE;Strutture, Opere infrastrutturali puntuali, non soggette ad azioni sismiche, ai sensi delle Norme Tecniche per le costruzioni;S.02;IX/a;III;;0,50")
        ' Group 25 uses a shorter destination text, so groups in the same category can carry
        ' different destinations.
        carica_classi_Z1_gara("125;25;Strutture o parti di strutture in cemento armato;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.03;I/g;I/b;;0,95")
        carica_classi_Z1_gara("126;25;Verifiche strutturali relative a strutture in cemento armato;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.03;I/g;I/b;;0,95")
        carica_classi_Z1_gara("127;25;Ponteggi, centinature e strutture provvisionali di durata superiore a due anni;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.03;I/g;I/b;;0,95")
        ' Group 26 holds seven rows, ids 128 to 134, on S.04 with 0,90.
        carica_classi_Z1_gara("128;26;Strutture o parti di strutture in muratura, legno, metallo;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("129;26;Verifiche strutturali relative a strutture in muratura, legno, metallo;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("130;26;Consolidamento delle opere di fondazione di manufatti dissestati;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("131;26;Ponti;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("132;26;Paratie e tiranti;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("133;26;Consolidamento di pendii e di fronti rocciosi ed opere connesse, di tipo corrente;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        carica_classi_Z1_gara("134;26;Verifiche strutturali relative a pendii e fronti rocciosi ed opere connesse, di tipo corrente;STRUTTURE;Strutture, Opere infrastrutturali puntuali;S.04;IX/b;III;;0,90")
        ' Group 27 has the seventh field 'IX/b IX/c', two values separated by one space, unlike
        ' the two-space form in the E rows. It has nine rows, ids 135 to 143.
        carica_classi_Z1_gara("135;27;Dighe;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("136;27;Conche;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("137;27;Elevatori;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("138;27;Opere di ritenuta e di difesa;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("139;27;Rilevati;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("140;27;Colmate;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("141;27;Gallerie;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("142;27;Opere sotterranee e subacquee;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("143;27;Fondazioni speciali;STRUTTURE;Strutture speciali;S.05;IX/b IX/c;III;;1,05")
        carica_classi_Z1_gara("144;28;Opere strutturali di notevole importanza costruttiva e richiedenti calcolazioni particolari;STRUTTURE;Strutture speciali;S.06;I/g IX/c;III;;1,15")
        carica_classi_Z1_gara("145;28;Verifiche strutturali relative a opere strutturali di notevole importanza costruttiva;STRUTTURE;Strutture speciali;S.06;I/g IX/c;III;;1,15")
        carica_classi_Z1_gara("146;28;Strutture con metodologie normative che richiedono modellazione particolare;STRUTTURE;Strutture speciali;S.06;I/g IX/c;III;;1,15")
        carica_classi_Z1_gara("147;28;Edifici alti con necessità di valutazioni di secondo ordine;STRUTTURE;Strutture speciali;S.06;I/g IX/c;III;;1,15")
        ' Id 148 starts IMPIANTI with code IA.01. The part before the dot now has two letters,
        ' against one for E and S, so codes are not of fixed length. Group 29 has seven rows at
        ' 0,75.
        carica_classi_Z1_gara("148;29;Impianti per l'approvvigionamento, la preparazione e la distribuzione di acqua nell'interno di edifici o per scopi industriali;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("149;29;Impianti sanitari;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("150;29;Impianti di fognatura domestica od industriale;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("151;29;Trattamento delle acque di rifiuto;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("152;29;Reti di distribuzione di combustibili liquidi o gassosi;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("153;29;Impianti per la distribuzione dell'aria compressa del vuoto e di gas medicali;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        carica_classi_Z1_gara("154;29;Impianti e reti antincendio;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.01;III/a;I/b;;0,75")
        ' Group 30 has six rows on IA.02 with 0,85.
        carica_classi_Z1_gara("155;30;Impianti di riscaldamento;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        carica_classi_Z1_gara("156;30;Impianti di raffrescamento;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        carica_classi_Z1_gara("157;30;Impianti di climatizzazione;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        carica_classi_Z1_gara("158;30;Impianti di trattamento dell'aria;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        carica_classi_Z1_gara("159;30;Impianti meccanici di distribuzione fluidi;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        carica_classi_Z1_gara("160;30;Impianto solare termico;IMPIANTI;Impianti meccanici a fluido a servizio delle costruzioni;IA.02;III/b;I/b;;0,85")
        ' Group 31 brings a destination that joins two phrases with a hyphen inside one field. It
        ' has seven rows on IA.03 with 1,15.
        carica_classi_Z1_gara("161;31;Impianti elettrici in genere a corredo di edifici e costruzioni di importanza corrente;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("162;31;Impianti di illuminazione a corredo di edifici e costruzioni di importanza corrente;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("163;31;Impianti telefonici a corredo di edifici e costruzioni di importanza corrente;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("164;31;Impianti di rivelazione incendi a corredo di edifici e costruzioni di importanza corrente;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("165;31;Impianti fotovoltaici a corredo di edifici e costruzioni di importanza corrente;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("166;31;Singole apparecchiature per laboratori di tipo semplice;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        carica_classi_Z1_gara("167;31;Impianti pilota di tipo semplice;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.03;III/c;I/b;;1,15")
        ' Group 32 (ids 168 to 177) has the highest IMPIANTI decimal, 1,30. Its first description,
        ' 'Cablaggi strutturati', recurs at id 241 under T.02 with 0,70, so descriptions are not
        ' unique and only the id tells such rows apart.
        carica_classi_Z1_gara("168;32;Cablaggi strutturati;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("169;32;Impianti elettrici in genere a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("170;32;Impianti di illuminazione a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("171;32;Impianti telefonici a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("172;32;Impianti di sicurezza a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("173;32;Impianti di rivelazione incendi a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("174;32;Impianti fotovoltaici a corredo di edifici e costruzioni complessi;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        ' 'Impianti in fibra ottica' also recurs, at id 243, with a different group, code and
        ' decimal.
        carica_classi_Z1_gara("175;32;Impianti in fibra ottica;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("176;32;Singole apparecchiature per laboratori di tipo complesso;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        carica_classi_Z1_gara("177;32;Impianti pilota di tipo complesso;IMPIANTI;Impianti elettrici e speciali a servizio delle costruzioni-Singole apparecchiature per laboratori e impianti pilota;IA.04;III/c;I/b;;1,30")
        ' Group 33 is one row on code IB.04, with eighth field 'III' and 0,55. Groups 33 and 34
        ' share a destination.
        carica_classi_Z1_gara("178;33;Depositi e discariche senza trattamento dei rifiuti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione con ridotte problematiche tecniche-Discariche inerti;IB.04;II/a;III;;0,55")
        carica_classi_Z1_gara("179;34;Impianti per le industrie molitorie, cartarie, alimentari, delle fibre tessili naturali, del legno, del cuoio e simili;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione con ridotte problematiche tecniche-Discariche inerti;IB.05;II/b;I/b;;0,70")
        ' Group 35 changes the destination and holds thirteen rows, ids 180 to 192, on IB.06 with
        ' 0,70. That is the same decimal as group 34, so equal decimals can span adjacent codes.
        carica_classi_Z1_gara("180;35;Cantieri navali;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("181;35;Fabbriche di cemento, calce, laterizi, vetrerie e ceramiche;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("182;35;Impianti della industria chimica inorganica;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("183;35;Impianti della industria chimica organica;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("184;35;Impianti della piccola industria chimica speciale;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("185;35;Impianti della preparazione e distillazione dei combustibili;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("186;35;Impianti di metallurgia (esclusi quelli relativi al ferro) di tipo corrente;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("187;35;Impianti di trattamento dei rifiuti di tipo corrente;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("188;35;Impianti per la preparazione ed il trattamento dei minerali per la sistemazione e coltivazione delle cave e miniere;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("189;35;Impianti per le industrie della fermentazione, chimico-alimentari e tintorie di tipo corrente;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("190;35;Impianti siderurgici;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("191;35;Impianti termovalorizzatori di tipo corrente;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        carica_classi_Z1_gara("192;35;Officine meccaniche e laboratori;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.06;II/b;I/b;;0,70")
        ' Group 36 (ids 193 to 199) repeats several group 35 descriptions with added wording, on
        ' IB.07 with 0,75.
        carica_classi_Z1_gara("193;36;Impianti della industria chimica organica complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("194;36;Impianti della piccola industria chimica speciale complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("195;36;Impianti di metallurgia (esclusi quelli relativi al ferro) complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("196;36;Impianti di trattamento dei rifiuti complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("197;36;Impianti per la preparazione ed il trattamento dei minerali per la sistemazione e coltivazione delle cave e miniere complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("198;36;Impianti per le industrie della fermentazione, chimico-alimentari e tintorie complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        carica_classi_Z1_gara("199;36;Impianti termovalorizzatori complessi o con problematicità rilevanti;IMPIANTI;Impianti industriali-Impianti pilota e impianti di depurazione complessi-termovalorizzatori;IB.07;II/c;I/b;;0,75")
        ' Group 37 is a single row on IB.08 with seventh field 'IV/c' and 0,50.
        carica_classi_Z1_gara("200;37;Impianti di linee e reti per trasmissioni e distribuzione di energia elettrica, telegrafia, telefonia;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.08;IV/c;I/b;;0,50")
        ' Group 38 has two rows on IB.09 with 'IV/b' and 0,60.
        carica_classi_Z1_gara("201;38;Centrali idroelettriche ordinarie;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.09;IV/b;I/b;;0,60")
        carica_classi_Z1_gara("202;38;Stazioni di trasformazioni e di conversione impianti di trazione elettrica;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.09;IV/b;I/b;;0,60")
        ' Group 39 (ids 203 to 206) uses 'IV/a' and 0,75. Across groups 37 to 39 the IV values run
        ' c, b, a as the decimal rises.
        carica_classi_Z1_gara("203;39;Impianti della elettrometallurgia di tipo corrente;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.10;IV/a;I/b;;0,75")
        carica_classi_Z1_gara("204;39;Impianti dell'elettrochimica;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.10;IV/a;I/b;;0,75")
        carica_classi_Z1_gara("205;39;Impianti termoelettrici di tipo corrente;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.10;IV/a;I/b;;0,75")
        carica_classi_Z1_gara("206;39;Laboratori con ridotte problematiche tecniche;IMPIANTI;Opere elettriche per reti di trasmissione e distribuzione energia e segnali-Laboratori con ridotte problematiche tecniche;IB.10;IV/a;I/b;;0,75")
        ' Group 40 is the first with an empty seventh field beside a filled eighth field.
        ' String.Split on ';' keeps the empty pieces, so the later fields stay in place. With
        ' StringSplitOptions.RemoveEmptyEntries, 'I/b' would shift into the seventh position and
        ' the decimal into the eighth.
        carica_classi_Z1_gara("207;40;Campi fotovoltaici;IMPIANTI;Impianti per la produzione di energia-Laboratori complessi;IB.11;;I/b;;0,90")
        carica_classi_Z1_gara("208;40;Parchi eolici;IMPIANTI;Impianti per la produzione di energia-Laboratori complessi;IB.11;;I/b;;0,90")
        ' Group 41 ends IMPIANTI with three rows on IB.12 at 1,00.
        carica_classi_Z1_gara("209;41;Impianti della elettrometallurgia di tipo complesso;IMPIANTI;Impianti per la produzione di energia-Laboratori complessi;IB.12;;I/b;;1,00")
        carica_classi_Z1_gara("210;41;Impianti termoelettrici di tipo complesso;IMPIANTI;Impianti per la produzione di energia-Laboratori complessi;IB.12;;I/b;;1,00")
        carica_classi_Z1_gara("211;41;Micro centrali idroelettriche;IMPIANTI;Impianti per la produzione di energia-Laboratori complessi;IB.12;;I/b;;1,00")
        ' The category INFRASTRUTTURE PER LA MOBILITA' ends in an apostrophe, the first category
        ' with a quote character. Group 42 is one row on V.01 with eighth field 'II/a' and 0,40,
        ' the smallest decimal in the table.
        carica_classi_Z1_gara("212;42;Manutenzione di viabilità ordinaria;INFRASTRUTTURE PER LA MOBILITA';Manutenzione;V.01;VI/a;II/a;;0,40")
        ' Group 43 has five rows on V.02 with 0,45.
        carica_classi_Z1_gara("213;43;Ferrovie di tipo ordinario, escluse le opere d'arte e le stazioni da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità ordinaria;V.02;VI/a;II/a;;0,45")
        carica_classi_Z1_gara("214;43;Linee tramviarie di tipo ordinario, escluse le opere d'arte e le stazioni da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità ordinaria;V.02;VI/a;II/a;;0,45")
        carica_classi_Z1_gara("215;43;Piste ciclabili;INFRASTRUTTURE PER LA MOBILITA';Viabilità ordinaria;V.02;VI/a;II/a;;0,45")
        carica_classi_Z1_gara("216;43;Strade di tipo ordinario, escluse le opere d'arte da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità ordinaria;V.02;VI/a;II/a;;0,45")
        carica_classi_Z1_gara("217;43;Strade ferrate di tipo ordinario, escluse le opere d'arte da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità ordinaria;V.02;VI/a;II/a;;0,45")
        ' Group 44 has six rows on V.03. It moves both class fields to their b values and the
        ' decimal to 0,75.
        carica_classi_Z1_gara("218;44;Ferrovie con particolari difficoltà di studio, escluse le opere d'arte e le stazioni, da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        carica_classi_Z1_gara("219;44;Impianti teleferici e funicolari;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        carica_classi_Z1_gara("220;44;Linee tramviarie con particolari difficoltà di studio, escluse le opere d'arte e le stazioni, da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        carica_classi_Z1_gara("221;44;Piste aeroportuali e simili;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        carica_classi_Z1_gara("222;44;Strade con particolari difficoltà di studio, escluse le opere d'arte e le stazioni, da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        carica_classi_Z1_gara("223;44;Strade ferrate con particolari difficoltà di studio, escluse le opere d'arte e le stazioni, da compensarsi a parte;INFRASTRUTTURE PER LA MOBILITA';Viabilità speciale;V.03;VI/b;II/b;;0,75")
        ' IDRAULICA starts with group 45, a single row on D.01 with 'VII/c', 'III' and 0,65.
        carica_classi_Z1_gara("224;45;Opere di navigazione interna e portuali;IDRAULICA;Navigazione;D.01;VII/c;III;;0,65")
        ' Row 225 leaves the seventh, eighth and ninth fields all empty, so four semicolons stand
        ' in a row. Split on ';' it yields '225', '46', the description, 'IDRAULICA', the
        ' destination, 'D.02', three empty strings and '0,45', which is still ten pieces.
        carica_classi_Z1_gara("225;46;Bonifiche ed irrigazioni a deflusso naturale, sistemazione di corsi d'acqua e di bacini montani;IDRAULICA;Opere di bonifica e derivazioni;D.02;;;;0,45")
        ' Group 47 has two rows on D.03 with 'VII/b' and 0,55.
        carica_classi_Z1_gara("226;47;Bonifiche ed irrigazioni con sollevamento meccanico di acqua (esclusi i macchinari);IDRAULICA;Opere di bonifica e derivazioni;D.03;VII/b;III;;0,55")
        ' The description ends in a full stop inside the field. The full stop is part of the text,
        ' not a terminator.
        carica_classi_Z1_gara("227;47;Derivazioni d'acqua per forza motrice e produzione di energia elettrica.;IDRAULICA;Opere di bonifica e derivazioni;D.03;VII/b;III;;0,55")
        ' Group 48 has three rows on D.04 with seventh field 'VIII' and 0,65.
        carica_classi_Z1_gara("228;48;Condotte subacquee in genere, metanodotti e gasdotti, di tipo ordinario;IDRAULICA;Acquedotti e fognature;D.04;VIII;III;;0,65")
        carica_classi_Z1_gara("229;48;Fognature urbane improntate a grande semplicità;IDRAULICA;Acquedotti e fognature;D.04;VIII;III;;0,65")
        carica_classi_Z1_gara("230;48;Impianti per provvista, condotta, distribuzione d'acqua, improntate a grande semplicità;IDRAULICA;Acquedotti e fognature;D.04;VIII;III;;0,65")
        ' Group 49 (D.05, 0,80) again leaves the seventh to ninth fields empty, as does every row
        ' from here through id 249.
        carica_classi_Z1_gara("231;49;Condotte subacquee in genere, metanodotti e gasdotti, con problemi tecnici di tipo speciale.;IDRAULICA;Acquedotti e fognature;D.05;;;;0,80")
        carica_classi_Z1_gara("232;49;Fognature urbane con problemi tecnici di tipo speciale;IDRAULICA;Acquedotti e fognature;D.05;;;;0,80")
        carica_classi_Z1_gara("233;49;Impianti per provvista, condotta, distribuzione d'acqua con problemi tecnici di tipo speciale;IDRAULICA;Acquedotti e fognature;D.05;;;;0,80")
        ' The category for groups 50 to 52 is the longest so far and contains no semicolon. Group
        ' 50 has seven rows, ids 234 to 240, on T.01 with 0,95.
        carica_classi_Z1_gara("234;50;Data center;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("235;50;Dematerializzazione e gestione archivi;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("236;50;Gestione elettronica del flusso documentale;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("237;50;Ingegnerizzazione dei processi;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("238;50;Server farm;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("239;50;Sistemi di gestione delle attività produttive;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        carica_classi_Z1_gara("240;50;Sistemi informativi;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi informativi;T.01;;;;0,95")
        ' Group 51 (ids 241 to 245, T.02, 0,70) includes the two descriptions repeated from group
        ' 32.
        carica_classi_Z1_gara("241;51;Cablaggi strutturati;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi e reti di telecomunicazione;T.02;;;;0,70")
        carica_classi_Z1_gara("242;51;Impianti di videosorveglianza, controllo accessi, identificazione targhe di veicoli;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi e reti di telecomunicazione;T.02;;;;0,70")
        carica_classi_Z1_gara("243;51;Impianti in fibra ottica;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi e reti di telecomunicazione;T.02;;;;0,70")
        carica_classi_Z1_gara("244;51;Reti locali e geografiche;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi e reti di telecomunicazione;T.02;;;;0,70")
        carica_classi_Z1_gara("245;51;Sistemi wireless, reti wifi, ponti radio;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi e reti di telecomunicazione;T.02;;;;0,70")
        ' Group 52 has four rows on T.03 with 1,20.
        carica_classi_Z1_gara("246;52;Elettronica Industriale;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi elettronici ed automazione;T.03;;;;1,20")
        carica_classi_Z1_gara("247;52;Robotica;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi elettronici ed automazione;T.03;;;;1,20")
        carica_classi_Z1_gara("248;52;Sistemi a controllo numerico;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi elettronici ed automazione;T.03;;;;1,20")
        carica_classi_Z1_gara("249;52;Sistemi di automazione;TECNOLOGIE DELLA INFORMAZIONE E DELLA COMUNICAZIONE;Sistemi elettronici ed automazione;T.03;;;;1,20")
        ' PAESAGGIO rows, from id 250, are the first to fill the ninth field, here with 'Parte IV
        ' sez. I', while the seventh and eighth stay empty. The category holds commas and an
        ' apostrophe.
        carica_classi_Z1_gara("250;53;Opere di configurazione di assetto paesaggistico;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di sistemazione naturalistica o paesaggistica;P.01;;;Parte IV sez. I;0,85")
        carica_classi_Z1_gara("251;53;Opere relative al restauro paesaggistico di territori compromessi ed agli interventi su elementi strutturali del paesaggio;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di sistemazione naturalistica o paesaggistica;P.01;;;Parte IV sez. I;0,85")
        carica_classi_Z1_gara("252;53;Opere relative alla sistemazione di ecosistemi naturali o naturalizzati, alle aree naturali protette ed alle aree a rilevanza faunistica;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di sistemazione naturalistica o paesaggistica;P.01;;;Parte IV sez. I;0,85")
        ' Group 54 is one row on P.02 with the same ninth field as group 53. Groups 53 to 58 all
        ' carry 0,85.
        carica_classi_Z1_gara("253;54;Opere a verde sia su piccola scala o grande scala dove la rilevanza dell'opera-prevalente rispetto alle opere di tipo costruttivo;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi del verde e opere per attività ricreativa o sportiva;P.02;;;Parte IV sez. I;0,85")
        ' Group 55 is one row on P.03 and repeats the ninth field 'Parte IV sez. I'.
        carica_classi_Z1_gara("254;55;Opere di riqualificazione e risanamento di ambiti naturali, rurali e forestali o urbani finalizzati al ripristino delle condizioni originarie, al riassetto delle componenti biotiche ed abiotiche;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi recupero, riqualificazione ambientale;P.03;;;Parte IV sez. I;0,85")
        carica_classi_Z1_gara("255;56;Opere di utilizzazione di bacini estrattivi a parete o a fossa;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di sfruttamento di cave e torbiere;P.04;;;Parte I sez. III;0,85")
        ' Group 57 (ids 256 to 260) has the longest ninth field. It contains spaces and hyphens
        ' but no semicolon, so it still fills one field.
        carica_classi_Z1_gara("256;57;Aree di sosta e di stazionamento dei mezzi forestali;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento e qualificazione della filiera forestale;P.05;;;Cat II sez IV Cat III sez II -III -Parte III sez. II;0,85")
        carica_classi_Z1_gara("257;57;Meccanizzazione forestale;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento e qualificazione della filiera forestale;P.05;;;Cat II sez IV Cat III sez II -III -Parte III sez. II;0,85")
        carica_classi_Z1_gara("258;57;Opere di assetto ed utilizzazione forestale nonchè dell'impiego ai fini industriali, energetici ed ambientali;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento e qualificazione della filiera forestale;P.05;;;Cat II sez IV Cat III sez II -III -Parte III sez. II;0,85")
        carica_classi_Z1_gara("259;57;Percorsi naturalistici;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento e qualificazione della filiera forestale;P.05;;;Cat II sez IV Cat III sez II -III -Parte III sez. II;0,85")
        carica_classi_Z1_gara("260;57;Piste forestali, strade forestali;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento e qualificazione della filiera forestale;P.05;;;Cat II sez IV Cat III sez II -III -Parte III sez. II;0,85")
        ' Group 58 is one row on P.06 with yet another ninth field text.
        carica_classi_Z1_gara("261;58;Opere di intervento per la realizzazione di infrastrutture e di miglioramento dell'assetto rurale;PAESAGGIO, AMBIENTE, NATURALIZZAZIONE, AGROALIMENTARE, ZOOTECNICA, RURALITA', FORESTE;Interventi di miglioramento fondiario agrario e rurale-interventi di pianificazione alimentare;P.06;;;Cat II sez II -III-Parte IV sez. VI;0,85")
        ' TERRITORIO E URBANISTICA begins at id 262 with group 59: two rows on U.01 with 0,90 and
        ' ninth field 'Parte III sez. I'.
        carica_classi_Z1_gara("262;59;Opere e strutture per la valorizzazione delle filiere (produzione, trasformazione e commercializzazione delle produzioni agricole e agroalimentari);TERRITORIO E URBANISTICA;Interventi per la valorizzazione delle filiere produttive agroalimentari e zootecniche-interventi di controllo-vigilanza alimentare;U.01;;;Parte III sez. I;0,90")
        carica_classi_Z1_gara("263;59;Opere ed infrastrutture complesse, anche a carattere immateriale, volte a migliorare l'assetto del territorio rurale per favorire lo sviluppo dei processi agricoli e zootecnici;TERRITORIO E URBANISTICA;Interventi per la valorizzazione delle filiere produttive agroalimentari e zootecniche-interventi di controllo-vigilanza alimentare;U.01;;;Parte III sez. I;0,90")
        ' Group 60 is a single row on U.02 with 0,95.
        carica_classi_Z1_gara("264;60;Valorizzazione degli ambiti naturali sia di tipo vegetazionale che faunistico;TERRITORIO E URBANISTICA;Interventi per la valorizzazione della filiera naturalistica e faunistica;U.02;;;Parte IV sez. I;0,95")
        ' Id 265 closes the table: group 61 on U.03 with 1,00 and, unlike the other U rows, an
        ' empty ninth field. By this point the sub has passed 265 rows in 61 groups.
        carica_classi_Z1_gara("265;61;Strumenti di pianificazione generale ed attuativa e di pianificazione di settore;TERRITORIO E URBANISTICA;Pianificazione;U.03;;;;1,00")

    End Sub
End Module
