' Builds the printable rows of one medical visit report. It appends Record_Stampa_Det rows to the
' elencoRighe list of a Record_Stampa_Tes header and fills that header's title and docKey slots.
' The single function reads the visit, then walks a fixed order of sections: each section is a
' title row, rows produced by one of the riempiTab_Visita_Righe_* helpers, and a blank spacer row.
' The caller's numRiga counter is shared by reference with every helper, so row numbers stay
' consecutive across the whole report, and numGruppo tags every row with the same group. A
' cartellaSan prefix of OLD or NEW switches from the standard visit layout to one of two
' personalised health-record layouts, which add, drop or renumber sections.
Imports GestioneDB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Module FunzioniStampa


    ''' <summary>
    ''' Returns 1 when every section was written and -1 when the visit date is 1/1/1900 or an
    ''' exception occurs. Otherwise it returns the first non-positive value given back by a helper,
    ''' which stops the build at once and leaves the rows already added in place. numRiga must hold
    ''' the last row number already used, because each row first increments it: a caller passing 0
    ''' gets rows numbered from 1. Only the first three characters of cartellaSan are inspected.
    ''' </summary>
    Private Function riempiTab_Visita_Righe(ByRef actStampa As FunzioniLoc.Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, codiceVisita As Integer, scriviAnagrafica As Boolean, _
    Optional cartellaSan As String = "") As Integer

        ' Stays Nothing until the visit is read; every later step uses its date, worker code, type
        ' and tipoRischio.
        Dim datiVisita As Record_Lav_Visite = Nothing

        ' Set when cartellaSan starts with OLD. This personalised layout numbers every anamnesis
        ' block and adds worker data, protocol and summary sections. It drops the Dosi block, the
        ' appeal notice and the transmission title.
        Dim visitaPrevPer As Boolean = False
        ' Set when cartellaSan starts with NEW. It keeps the standard layout but reads the
        ' first-visit code with DataMinimaVisite81 and adds the surveillance programme to every
        ' visit. One three-character prefix can't match both OLD and NEW, so the two flags are
        ' exclusive.
        Dim visitaPrevAttr As Boolean = False

        ' Decides whether family and physiological anamnesis, the early signature block and the
        ' surveillance programme are printed, and whether Dosi rows come from helper B or helper
        ' P.
        Dim visitaPrev As Boolean = False

        ' Reused below as a general text buffer, including for the long notes that are wrapped
        ' into several rows, not only for the company name.
        Dim descDitta As String = ""
        ' Receives each chunk cut off by FunzioniGen.DividiRighe when long texts are wrapped.
        Dim line As String = ""

        ' A single row variable is Reset, refilled and added for every row of the report, so
        ' gruppo and riga are set again after each Reset.
        Dim riga As New FunzioniLoc.Record_Stampa_Det
        ' Numbers the section titles. Only titles built with contTitoli consume a number, so
        ' unnumbered sub-headings such as the plain Anamnesi Patologica line don't shift the
        ' count.
        Dim contTitoli As Integer = 0

        ' Modifica del 07/12/2009 permettiamo la stampa della scheda personalizzata come vecchia cartella sanitaria
        If Left(cartellaSan, 3) = "OLD" Then visitaPrevPer = True
        ' Modifica del 13/01/2010 permettiamo la stampa della scheda personalizzata come vecchia cartella sanitaria con il campo in "Attribed.Rsp"
        If Left(cartellaSan, 3) = "NEW" Then visitaPrevAttr = True

        ' The standard layout always writes the title, the document keys and the company and
        ' worker rows, so a False from the caller is honoured only for the OLD or NEW layouts.
        If Not (visitaPrevPer Or visitaPrevAttr) Then scriviAnagrafica = True

        ' Any exception raised while reading data or building rows lands in the Catch at the
        ' bottom and makes the function return -1. This includes a company attribute that CInt
        ' can't convert.
        Try

            ' recupero i dati della visita
            datiVisita = archivioDB.Table_LavVisite_Get(codiceVisita, False)
            ' A visit dated 1/1/1900 is treated as having no usable data. Nothing has been written
            ' to the header or the row list yet at this point.
            If datiVisita.data = #1/1/1900# Then Return -1

            ' The header is filled only on this path. docKey(6) is read later for the Lavoratore
            ' row, which sits under the same condition, so that row always finds it filled.
            If scriviAnagrafica Then
                ' The text is cut to 50 characters before the prefix is added, so the final title
                ' is longer than 50.
                actStampa.titolo = Left(LCase(systemDB.get_VociLingua(4261, "Visita del")) & " " & datiVisita.data.ToShortDateString, 50)
                actStampa.titolo = "Soltevik 2000 NE - " + actStampa.titolo
                ' docKey slots 5 to 9 carry, in order, the worker code, worker name, company code
                ' (set further down), visit date and visit code.
                actStampa.docKey(5) = datiVisita.codLav.ToString

                ' The worker's name comes from the L_nome attribute of the worker code stored in
                ' the visit.
                actStampa.docKey(6) = archivioDB.GetAttributo("L_nome", datiVisita.codLav)

                actStampa.docKey(8) = datiVisita.data.ToShortDateString
                actStampa.docKey(9) = codiceVisita.ToString
            End If

            ' immagazzino al volo l'informazione se è prima visita
            If visitaPrevPer Then
                ' In the OLD layout the visit is always printed as a first visit, whatever its
                ' stored type.
                visitaPrev = True
            ElseIf datiVisita.tipo.ToUpper = "VISITA PREVENTIVA" Or datiVisita.tipo.ToUpper = "PRIMA VISITA" Then
                ' The match is case-insensitive because tipo is upper-cased first, so a type
                ' stored as "Prima visita" also counts.
                visitaPrev = True
            Else

                ' Stays 0 when the stored attribute isn't numeric, so the comparison below then
                ' succeeds only for a visit code of 0.
                Dim cod As Integer = 0

                ' Modifica del 10/01/2011 uso la data normativa per scopi stampa
                Dim attr As String

                ' Both branches read the worker's L_codPrimaVisita attribute as of the visit date.
                ' They differ only in the fourth argument: DataMinimaVisite81 for the NEW layout,
                ' and a default Date, which is its minimum value, otherwise.
                If visitaPrevAttr Then
                    ' nuovo archivio Attributi
                    attr = archivioDB.GetAttributo("L_codPrimaVisita", datiVisita.codLav, datiVisita.data, DataMinimaVisite81)
                Else
                    attr = archivioDB.GetAttributo("L_codPrimaVisita", datiVisita.codLav, datiVisita.data, New Date)
                End If

                ' dei due conservo solo quello che matchia
                If IsNumeric(attr) Then cod = CInt(attr)

                ' Example: attribute "1532" with codiceVisita 1532 gives visitaPrev True, while
                ' attribute "1200" for the same visit gives False.
                visitaPrev = (codiceVisita = cod)

            End If

            ' The heading row puts the document heading in slot 29 of ore, cut to 135 characters,
            ' instead of the 100 used for section titles.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            If visitaPrevPer Then
                ' The OLD layout uses a fixed health-record heading without a date. Every other
                ' layout prints "Visita Medica del" followed by the visit date.
                riga.ore(29) = Left(systemDB.get_VociLingua(4574, "Cartella Sanitaria e di Rischio"), 135)
            Else
                riga.ore(29) = Left(systemDB.get_VociLingua(5311, "Visita Medica del") & " " & datiVisita.data.ToShortDateString, 135)
            End If
            actStampa.elencoRighe.Add(riga)

            ' A row that is reset and added with only its group and number set prints as an empty
            ' spacer line; the same pattern closes every section below.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            'DATI MEDICO e data della visita
            If Not visitaPrevPer Then

                ' Standard and NEW layouts add the visit type, the labelled reason and a spacer;
                ' the OLD layout prints none of them.
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(1) = Left(datiVisita.tipo, 100)
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                ' The label goes in slot 10 and the reason text in slot 23, each truncated to 100
                ' characters.
                riga.ore(10) = Left(systemDB.get_VociLingua(4336, "Motivazione:"), 100)
                riga.ore(23) = Left(datiVisita.motivo, 100)
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' Recupero i dati della ditta alla data della visita per stamparla 
            ' sia nella prima pagina che nei dati occupazionali ATTENZIONE usiamo la versione 
            ' customizzata che recupera la ditta guardando agli storici
            Dim codditta As Integer = CInt(archivioDB.GetAttributo("L_codDitta", datiVisita.codLav, datiVisita.data))

            ' se abbiamo numero di ditta lo passiamo nella chiave intestazione in modo da poter collegare ai punti misura
            If codditta <> 0 And scriviAnagrafica Then actStampa.docKey(7) = codditta.ToString

            ' The company code read just above is the worker's L_codDitta attribute at the visit
            ' date. docKey(7) receives it only when it is non-zero and the anagraphic block is
            ' requested.
            If scriviAnagrafica Then

                'DATI DITTA
                If visitaPrevPer Then

                    ' OLD layout only: an extra dates row is written before the company row.
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    'risetto il dowload scadenze visite che qualcuno aveva manomesso
                    If VersioniCustom.CustPermesso("nascondiDataDoc") Then
                        riga.ore(6) = Left(systemDB.get_VociLingua(4202, "Ultima visita:"), 100)
                        riga.ore(11) = datiVisita.data.ToShortDateString
                    Else
                        riga.ore(6) = Left(systemDB.get_VociLingua(4577, "Data documento:"), 100)
                        riga.ore(11) = (Now).Date.ToShortDateString
                        riga.ore(8) = Left(systemDB.get_VociLingua(4202, "Ultima visita:"), 100)
                        riga.ore(13) = datiVisita.data.ToShortDateString
                    End If

                    actStampa.elencoRighe.Add(riga)
                End If

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(6) = Left(systemDB.get_VociLingua(5270, "Azienda/Reparto"), 100)

                ' With a company code, the company and department name is looked up by that code.
                ' With 0, the worker's unclassified company text at the visit date is used
                ' instead.
                If codditta <> 0 Then

                    descDitta = archivioDB.GetAttributo("D_nomeDittaReparto", codditta)
                Else
                    descDitta = archivioDB.GetAttributo("L_dittaNoClass", datiVisita.codLav, datiVisita.data)
                End If

                riga.ore(23) = Left(descDitta, 100)

                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                ' Relies on docKey(6) having been filled at the start of this same
                ' scriviAnagrafica path.
                riga.ore(6) = Left(systemDB.get_VociLingua(4003, "Lavoratore:"), 100)
                riga.ore(23) = Left(actStampa.docKey(6), 100)
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            'Piazzo tutti i dati del lavoratore inseiti in scheda medica, in cartella sanitaria li inserisco al volo
            ' nel caso di cartella sanitaria, per non replicare codice
            Dim ritorno As Integer

            ' OLD layout only: a numbered worker-data section filled by helper S comes first, so
            ' in that layout DATI OCCUPAZIONALI becomes title 2.
            If visitaPrevPer Then
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(5266, "DATI DEL LAVORATORE"), 100)
                actStampa.elencoRighe.Add(riga)

                ' qui aggiungiamo la generazione delle righe della tabella con le domande a fianco delle risposte
                ritorno = riempiTab_Visita_Righe_S(actStampa, numRiga, numGruppo, datiVisita)
                ' A non-positive helper result ends the build and is passed back unchanged. Every
                ' helper call below follows the same rule, so later sections are skipped and the
                ' list keeps a partial report.
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)
            End If

            ' DATI OCCUPAZIONALI
            contTitoli += 1
            ' Printed in every layout. Helper A is one of the few helpers told which layout is
            ' active; it receives both layout flags.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4337, "DATI OCCUPAZIONALI"), 100)
            actStampa.elencoRighe.Add(riga)

            ' qui aggiungiamo la generazione delle righe della tabella con le domande a fianco delle risposte
            ritorno = riempiTab_Visita_Righe_A(actStampa, numRiga, numGruppo, datiVisita, visitaPrevPer, visitaPrevAttr)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' INFORMAZIONI DOSI

            If (datiVisita.tipoRischio < 4) And Not visitaPrevPer Then

                ' Dosi appear only when tipoRischio is below 4 and the layout isn't OLD, and this
                ' heading carries no number. Example: tipoRischio 3 prints it, tipoRischio 4
                ' doesn't.
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(systemDB.get_VociLingua(5313, "Dosi"), 100)
                actStampa.elencoRighe.Add(riga)

                ' Non-first visits list doses reported since the last visit through helper B;
                ' first visits list earlier exposures through helper P. Each branch adds its own
                ' explanatory line in slot 1 first.
                If Not visitaPrev Then

                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(1) = Left(systemDB.get_VociLingua(4343, "comunicate dall'esperto qualificato successivamente all'ultima visita medica"), 100)
                    actStampa.elencoRighe.Add(riga)

                    ritorno = riempiTab_Visita_Righe_B(actStampa, numRiga, numGruppo, datiVisita)

                    If ritorno <= 0 Then Return ritorno

                Else

                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(1) = Left(systemDB.get_VociLingua(4559, "esposizioni precedenti la visita preventiva"), 100)
                    actStampa.elencoRighe.Add(riga)

                    ritorno = riempiTab_Visita_Righe_P(actStampa, numRiga, numGruppo, datiVisita)
                    If ritorno <= 0 Then Return ritorno

                End If

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' Accertamenti consigliati
            If visitaPrevPer Then
                ' OLD layout only: the protocol section follows the occupational data. It has a
                ' legend line explaining that 0 as periodicity means the doctor decides, then the
                ' schedule rows from helper T.
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(5273, "PROTOCOLLO ESAMI E VISITE"), 100)
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                ' The legend is built in descDitta and the joined string is cut to 100 characters,
                ' so a long translation loses its tail.
                descDitta = systemDB.get_VociLingua(9999, "Periodicità accertamenti in mesi")
                descDitta &= "; [0] = " + systemDB.get_VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
                riga.ore(1) = Left(descDitta, 100)
                actStampa.elencoRighe.Add(riga)

                ritorno = riempiTab_Visita_Righe_T(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' ANAMNESI LAVORATIVA
            contTitoli += 1
            ' Work anamnesis is printed in every layout and always takes a number.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4339, "ANAMNESI LAVORATIVA"), 100)
            actStampa.elencoRighe.Add(riga)

            'Inserisco i dati dell'anamnesi lavorativa
            ritorno = riempiTab_Visita_Righe_C(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' ANAMNESI FAMILIARE
            If visitaPrev Or visitaPrevPer Then

                ' Family anamnesis is printed only for first visits or the OLD layout.
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4340, "ANAMNESI FAMILIARE"), 100)
                actStampa.elencoRighe.Add(riga)

                ritorno = riempiTab_Visita_Righe_D(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' ANAMNESI Personale

            If Not visitaPrevPer Then
                ' Standard and NEW layouts put the following blocks under one numbered ANAMNESI
                ' PERSONALE title and give each block its own unnumbered heading. The OLD layout
                ' skips this title and numbers each block instead.
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(5316, "ANAMNESI PERSONALE"), 100)
                actStampa.elencoRighe.Add(riga)
            End If
            If visitaPrev Or visitaPrevPer Then

                ' ANAMNESI fisiologica
                If visitaPrevPer Then
                    ' Physiological anamnesis appears only for first visits or the OLD layout. In
                    ' OLD it gets its own number; otherwise it gets an unnumbered sub-heading.
                    contTitoli += 1
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4341, "ANAMNESI FISIOLOGICA"), 100)
                    actStampa.elencoRighe.Add(riga)
                Else
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(0) = Left(systemDB.get_VociLingua(5317, "Anamnesi Fisiologica"), 100)
                    actStampa.elencoRighe.Add(riga)
                End If

                ritorno = riempiTab_Visita_Righe_E(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' ANAMNESI patologica
            If visitaPrevPer Then
                ' Pathological, intercurrent and accident blocks are printed in every layout. Only
                ' their headings change: upper-case and numbered in OLD, mixed-case and unnumbered
                ' otherwise.
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4342, "ANAMNESI PERSONALE PATOLOGICA"), 100)
                actStampa.elencoRighe.Add(riga)
            Else
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(systemDB.get_VociLingua(5318, "Anamnesi Patologica"), 100)
                actStampa.elencoRighe.Add(riga)
            End If

            ' Helper F fills the pathological anamnesis rows under whichever heading was chosen
            ' above.
            ritorno = riempiTab_Visita_Righe_F(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' ANAMNESI intercorrente
            If visitaPrevPer Then
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4346, "ANAMNESI INTERCORRENTE"), 100)
                actStampa.elencoRighe.Add(riga)
            Else
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(systemDB.get_VociLingua(5320, "Anamnesi Intercorrente"), 100)
                actStampa.elencoRighe.Add(riga)
            End If

            ' Helper G fills the intercurrent anamnesis rows; the same stop-on-non-positive rule
            ' applies.
            ritorno = riempiTab_Visita_Righe_G(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' INFORTUNI & c.
            If visitaPrevPer Then
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4389, "INFORTUNI, MALATTIE PROFESSIONALI, INVALIDITA'"), 100)
                actStampa.elencoRighe.Add(riga)
            Else
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(systemDB.get_VociLingua(5319, "Infortuni, malattie professionali, invalidità"), 100)
                actStampa.elencoRighe.Add(riga)
            End If

            ' Helper O fills the accidents, occupational diseases and disability rows.
            ritorno = riempiTab_Visita_Righe_O(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' su schede personalizzate prima visita mettiamo qui l'indicazione di firma di consegna
            If (visitaPrev And Not visitaPrevPer) Then

                ' First visits outside the OLD layout only: a blank row, a date row, another blank
                ' row, the signature note and three blank rows. The same note is written again
                ' near the end for every non-OLD layout.
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(6) = Left(systemDB.get_VociLingua(4278, "Data"), 135)
                riga.ore(11) = datiVisita.data.ToShortDateString
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

                ' mettiamo il testo
                descDitta = systemDB.get_VociLingua(5344, "La firma del lavoratore è stata raccolta al momento della consegna al lavoratore") & " " & systemDB.get_VociLingua(5345, "del Certificato di Idoneità")

                ' Each pass, DividiRighe is expected to move a chunk of up to 145 characters from
                ' descDitta into line. The loop stops only once descDitta is empty, so it depends
                ' on that call shortening the text every time.
                While descDitta <> ""

                    FunzioniGen.DividiRighe(descDitta, line, 145)

                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(1) = Left(line, 145)
                    actStampa.elencoRighe.Add(riga)

                End While

                ' inseriamo altre 3 righe vuote lasciate per la firma alla ditta
                For cont As Integer = 1 To 3

                    ' Three spacer rows leave room for the company's signature.
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    actStampa.elencoRighe.Add(riga)

                Next

            End If

            ' PROGRAMMA DI SORVEGLIANZA SANITARIA
            If (visitaPrev And Not visitaPrevPer) Or visitaPrevAttr Then

                ' The surveillance programme is printed for first visits outside OLD and for every
                ' NEW-layout visit, periodic ones included. It reuses helper T and the same legend
                ' as the OLD protocol section, but puts the legend in slot 0 rather than slot 1.
                contTitoli += 1
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(5314, "PROGRAMMA DI SORVEGLIANZA SANITARIA"), 100)
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                descDitta = systemDB.get_VociLingua(9999, "Periodicità accertamenti in mesi")
                descDitta &= "; [0] = " + systemDB.get_VociLingua(9999, "accertamento effettuato a discrezione del Medico Competente")
                riga.ore(0) = Left(descDitta, 100)
                actStampa.elencoRighe.Add(riga)

                ritorno = riempiTab_Visita_Righe_T(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' ESAME CLINICO GENERALE per le visite non preventive
            contTitoli += 1

            ' Printed in every layout. The title reads ESAME CLINICO GENERALE for first visits or
            ' OLD/NEW layouts and ESAME OBIETTIVO for other standard visits. Worked count for a
            ' standard periodic visit: 1 occupational data, 2 work anamnesis, 3 personal
            ' anamnesis, 4 ESAME OBIETTIVO, 5 integrative tests.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga

            If visitaPrev Or visitaPrevPer Or visitaPrevAttr Then
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4347, "ESAME CLINICO GENERALE"), 100)
            Else
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4348, "ESAME OBIETTIVO"), 100)
            End If

            actStampa.elencoRighe.Add(riga)

            ' Helper H fills the clinical examination rows for the visit.
            ritorno = riempiTab_Visita_Righe_H(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' eventuali allegati vari

            contTitoli += 1

            ' The integrative-tests section is numbered in every layout; in the OLD layout it
            ' comes after the worker-data, protocol, family and each separate anamnesis title.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4349, "ACCERTAMENTI INTEGRATIVI"), 100)
            actStampa.elencoRighe.Add(riga)

            ritorno = riempiTab_Visita_Righe_I(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' Modifica del 06/11/2009 decido di stampare i risultati allegati e misurazioni sia PV che PR quindi abolisco parametrizzazione
            ritorno = riempiTab_Visita_Righe_R(actStampa, numRiga, numGruppo, datiVisita, visitaPrevPer, contTitoli)
            ' Helper R receives the current title count and the OLD flag, and runs for every visit
            ' type without a title written here.
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            If visitaPrevPer Then
                ' SINTESI DELLE VISITE PRECEDENTI (Riepilogo):"
                contTitoli += 1
                ' OLD layout only: a numbered summary of earlier visits, filled by helper U.
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4032, "SINTESI DELLE VISITE PRECEDENTI (Riepilogo):"), 100)
                actStampa.elencoRighe.Add(riga)

                ritorno = riempiTab_Visita_Righe_U(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' Conclusioni e provvedimenti:"
            contTitoli += 1

            ' The conclusions title is printed in every layout; its translated text is upper-cased
            ' before the number is prefixed.
            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(5665, "Conclusioni e provvedimenti del Medico Competente").ToUpper, 100)
            actStampa.elencoRighe.Add(riga)

            ' Helper J fills the conclusions and measures rows.
            ritorno = riempiTab_Visita_Righe_J(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            riga.Reset()
            riga.gruppo = numGruppo
            numRiga += 1
            riga.riga = numRiga
            actStampa.elencoRighe.Add(riga)

            ' inseriamo il giudizio
            If (datiVisita.tipoRischio > 1) And (datiVisita.tipoRischio < 5) Then

                ' The job-specific fitness judgement is printed only for tipoRischio 2, 3 or 4.
                contTitoli += 1


                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4351, "GIUDIZIO DI IDONEITA'") + " " + systemDB.get_VociLingua(4353, "alla mansione specifica"), 100)
                actStampa.elencoRighe.Add(riga)

                ' Helper L fills the job-specific judgement rows.
                ritorno = riempiTab_Visita_Righe_L(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' The radiation judgement is printed for tipoRischio below 4. It is numbered when no
            ' job judgement came before it (tipoRischio 1 or less); otherwise it is an unnumbered
            ' line following the job judgement. Example: tipoRischio 3 gives a numbered job
            ' judgement followed by this unnumbered heading, 1 gives only this one numbered, and 5
            ' gives neither.
            If datiVisita.tipoRischio < 4 Then

                ' inseriamo il giudizio
                If (datiVisita.tipoRischio <= 1) Then

                    contTitoli += 1


                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4351, "GIUDIZIO DI IDONEITA'") + " " + systemDB.get_VociLingua(4352, "all'esposizione alle radiazioni ionizzanti"), 100)
                    actStampa.elencoRighe.Add(riga)
                Else
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga

                    riga.ore(0) = Left(systemDB.get_VociLingua(4351, "GIUDIZIO DI IDONEITA'") + " " + systemDB.get_VociLingua(4352, "all'esposizione alle radiazioni ionizzanti"), 100)
                    actStampa.elencoRighe.Add(riga)

                End If

                ' Helper K fills the radiation judgement rows under either heading.
                ritorno = riempiTab_Visita_Righe_K(actStampa, numRiga, numGruppo, datiVisita)
                If ritorno <= 0 Then Return ritorno

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            ' Helper Q runs in every layout, with no title before it and no spacer after it.
            ritorno = riempiTab_Visita_Righe_Q(actStampa, numRiga, numGruppo, datiVisita)
            If ritorno <= 0 Then Return ritorno

            ' SU VISITE PER non stampiamo l'indicazione del ricorso all'organo competente

            If Not visitaPrevPer Then

                ' Non-OLD layouts only: a blank row, a date row, then the appeal notice assembled
                ' from translated pieces and wrapped at 145 characters.
                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(6) = Left(systemDB.get_VociLingua(4278, "Data"), 135)
                riga.ore(11) = datiVisita.data.ToShortDateString
                actStampa.elencoRighe.Add(riga)

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)


                descDitta = systemDB.get_VociLingua(5348, "Avverso il giudizio di idoneità è ammesso ricorso all'Organo di vigilanza territorialmente")
                descDitta &= " " & systemDB.get_VociLingua(5720, "competente")

                ' Modifica del 21/01/2011 asterisco il ricorso all'art 41 a validità post 2011
                If (datiVisita.data >= DataMinimaVisite81) Then
                    ' The art. 41 clause is added for visits dated on or after DataMinimaVisite81.
                    descDitta &= ", " & systemDB.get_VociLingua(5349, "ai sensi del comma 9 dell'art. 41 del D.Lgs. 81/2008") & ","
                End If
                ' 20200226 aggiunta modifica di ricorso a Min Lavoro da emendar con scdato su radiazioni
                descDitta &= " " & systemDB.get_VociLingua(5823, "o al Ministero del lavoro e delle politiche sociali (per idoneità a radiazioni ionizzanti)")

                ' This test is strict, unlike the one above, so a visit dated exactly
                ' DataMinimaVisite101 doesn't get the art. 145 clause.
                If (datiVisita.data > DataMinimaVisite101) Then
                    descDitta &= ", " & systemDB.get_VociLingua(5825, "ai sensi dell'art. 145 del DLgs 101/2020")
                End If

                ' The 30-day term is appended last in every case, so the wrapped notice always
                ' ends with it.
                descDitta &= ", " & systemDB.get_VociLingua(5350, "entro il termine di 30 giorni")

                While descDitta <> ""

                    ' Same wrapping loop as the first signature note: it runs until DividiRighe
                    ' has emptied descDitta.
                    FunzioniGen.DividiRighe(descDitta, line, 145)

                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(1) = Left(line, 145)
                    actStampa.elencoRighe.Add(riga)

                End While

                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

                ' mettiamo il testo
                descDitta = systemDB.get_VociLingua(5344, "La firma del lavoratore è stata raccolta al momento della consegna al lavoratore") & " " & systemDB.get_VociLingua(5345, "del Certificato di Idoneità")

                ' The signature note is repeated here for every non-OLD layout, first visits
                ' included.
                While descDitta <> ""

                    FunzioniGen.DividiRighe(descDitta, line, 145)

                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    riga.ore(1) = Left(line, 145)
                    actStampa.elencoRighe.Add(riga)

                End While

                ' inseriamo altre 2 righe vuote lasciate per la firma alla ditta
                For cont As Integer = 1 To 2

                    ' Two spacer rows leave room for the company's signature.
                    riga.Reset()
                    riga.gruppo = numGruppo
                    numRiga += 1
                    riga.riga = numRiga
                    actStampa.elencoRighe.Add(riga)

                Next

            End If

            ' TRASMISSIONE DEL GIUDIZIO ALLA DITTA

            ' in visite successive non mettiamo la riga di trasmissione al medico di base
            If Not visitaPrevPer Then

                ' Non-OLD layouts get a numbered transmission title followed by helper M with
                ' False. The OLD layout calls M with True below and writes no title.
                contTitoli += 1


                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                riga.ore(0) = Left(contTitoli.ToString & ". " & systemDB.get_VociLingua(4354, "TRASMISSIONE DEL GIUDIZIO AL DATORE DI LAVORO"), 100)
                actStampa.elencoRighe.Add(riga)

                ritorno = riempiTab_Visita_Righe_M(actStampa, numRiga, numGruppo, datiVisita, False)
                If ritorno <= 0 Then Return ritorno


                riga.Reset()
                riga.gruppo = numGruppo
                numRiga += 1
                riga.riga = numRiga
                actStampa.elencoRighe.Add(riga)

            End If

            If visitaPrevPer Then

                ' OLD layout only: helper M runs with True and is the last step before success.
                ritorno = riempiTab_Visita_Righe_M(actStampa, numRiga, numGruppo, datiVisita, True)
                If ritorno <= 0 Then Return ritorno

            End If


            ' creata scheda con risposta corrispondente

            Return 1

        Catch Err As Exception
            ' The exception is reported through FunzioniGen.ExceptionMessage. Rows added before
            ' the failure stay in actStampa, and numRiga keeps its advanced value.
            FunzioniGen.ExceptionMessage(Err)
            Return -1
        End Try

    End Function

End Module
