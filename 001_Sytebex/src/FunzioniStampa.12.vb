' Builds the printable questionnaire page for one exam of one visit. riempiTab_Questionario reads
' the visit record, writes the title and header texts into the caller's Record_Stampa_Tes, and
' then appends detail rows to its elencoRighe. The rows follow a fixed order: the exam outcome, a
' blank row, and then, only when the exam state is above zero, one or two rows per questionnaire
' slot. Each exam code fills a grid whose column 0 names a layout, column 1 holds the question and
' columns 2 to 4 hold the answers. A single loop turns that grid into numbered rows.
Partial Module FunzioniStampa

#Region "Funzioni varie"
    ''' <summary>
    ''' Fills actStampa for exam codiceEsame of visit codiceVisita. codiceEsame is used twice: as
    ''' the index into the visit's elencoEsami and as the value matched against the
    ''' EsameQuestionario cases, so the two must agree. actStampa is ByRef, so the caller sees the
    ''' written header texts and rows whether Record_Stampa_Tes is a structure or a class. The
    ''' result is 1 after all rows are added, or -1 for an invalid visit or any exception; after an
    ''' exception, rows already appended stay in actStampa.elencoRighe.
    ''' </summary>
    Private Function riempiTab_Questionario(ByRef actStampa As Record_Stampa_Tes, ByVal codiceVisita As Integer, ByVal codiceEsame As Integer) As Integer

        ' Return code, set only to 1 or -1. The invalid-visit path, the success path and the Catch
        ' each assign it before the single Return at the end.
        Dim ris As Integer

        'Riempimento della tabella è composta di cinque campi collegati fra di loro 1)Gruppo al quale appartiene la riga 2)la riga stessa 3) le colonne sono sempre 3
        Dim currentRow As New Record_Stampa_Det
        ' Visit record from Table_LavVisite_Get. Its data, codLav and elencoEsami entry for
        ' codiceEsame drive everything printed below.
        Dim currentRecord As Record_Lav_Visite

        ' Any exception in the body is caught below, reported through ExceptionMessage and turned
        ' into -1. This covers an index past the end of elem, a CInt that cannot parse a field,
        ' and any error raised by the database or text lookups.
        Try

            'Leggo le intestazioni standard del questionario
            Dim miaColl() As String = GetIntestazione(TipoStampa.questionario)

            'Scrivo l'accertamento
            Dim maxDom As Integer = 0
            ' Scratch text reused twice: first for the exam outcome line, and later for the fixed
            ' message of an exam code without its own case. Both uses are cut to 135 characters
            ' when placed in a row.
            Dim Qri As String
            'valori di default
            Dim oldGruppo As Integer = 0
            ' Running row number, incremented before each row is added, so rows are numbered 1, 2,
            ' 3 and so on with no gaps. The outcome row gets 1, the blank row 2 and the first
            ' questionnaire row 3. A "2 righe" slot consumes two numbers. oldGruppo stays 0
            ' throughout, so every row is in group 0.
            Dim maxRiga As Integer = 0

            'Leggo l'accertamento nel database
            currentRecord = archivioDB.Table_LavVisite_Get(codiceVisita, True)

            ' Only an exact match on this date marks the record as unusable; every other date goes
            ' on to build the page.
            If currentRecord.data = #1/1/1900# Then
                'Record non valido (ad esempio nel caso di eliminazione)
                ris = -1
                ' Exit Try skips ris = 1 and everything that writes to actStampa. The function
                ' falls through to the final Return with -1 and leaves the page exactly as the
                ' caller passed it.
                Exit Try
            End If

            ' Worker code taken from the visit. The value -99 is tested below to skip the worker
            ' key and name.
            Dim codLav As Integer = 0

            ' Question grid. The first index, 0 to 4, selects the column: 0 the layout key, 1 the
            ' question text, 2 to 4 the answers. The second index is the slot number. Slot 0 is
            ' never printed because the print loop starts at 1. This starting size is replaced by
            ' a ReDim before use whenever questions are printed.
            Dim elem(4, 1) As String

            'Scrivo la testata della pagina
            'Scrivo l'intestazione
            actStampa.titolo = Left("Soltevik 2000 NE - " & systemDB.VociLingua(4567, "Questionario"), 50)
            ' codiceEsame indexes the visit's exam list here and in every field read below. The
            ' exam name printed is therefore the one stored in the visit, not one looked up from
            ' the code.
            actStampa.testo(0) = Left(currentRecord.elencoEsami(codiceEsame).nome, 100)
            ' Header texts go into fixed testo positions: 0 exam name, 2 to 4 visit and worker
            ' labels and the visit date, 5 worker name, 6 a date label, 11 a marker, 20 to 22
            ' standard headings. Positions this function does not write keep their values.
            actStampa.testo(6) = Left(systemDB.VociLingua(4019, "Data"), 100)
            actStampa.testo(2) = Left(systemDB.VociLingua(4568, "Visita del"), 100)
            ' The labels in 2 and 3 and the date in 4 are written before the worker check, so they
            ' print even when codLav is -99 and testo(5) stays unset.
            actStampa.testo(3) = Left(systemDB.VociLingua(4003, "Lavoratore:"), 100)
            ' ToShortDateString follows the current culture's short date pattern, so the printed
            ' date format depends on the regional settings of the machine.
            actStampa.testo(4) = Left(currentRecord.data.ToShortDateString, 100)
            'Nome del lavoratore
            'Lavoratore
            codLav = currentRecord.codLav
            ' When codLav is -99, docKey(5), docKey(6) and testo(5) keep the values they had on
            ' entry.
            If codLav <> -99 Then
                ' The worker code is stored as text in docKey(5), next to the name in docKey(6).
                ' The two keys are set together and only for a worker code other than -99.
                actStampa.docKey(5) = codLav.ToString
                ' The name is read through GetAttributo with key "L_nome" and fixed remaining
                ' arguments. It is kept uncut in docKey(6) and copied into testo(5) cut to 100
                ' characters.
                actStampa.docKey(6) = archivioDB.GetAttributo("L_nome", codLav, #1/1/1900#, #1/1/1900#, "", 0)
                actStampa.testo(5) = Left(actStampa.docKey(6), 100)
            End If

            'Intestazioni standard
            actStampa.testo(20) = Left(miaColl(0), 100)
            actStampa.testo(21) = Left(miaColl(1), 100)
            actStampa.testo(22) = Left(miaColl(2), 100)
            ' testo(11) is set to "X" only when parameter SysBloccaDataStampa reads exactly "S".
            ' For any other value it is left as it was.
            If systemDB(DbSistema.ParamType.SysBloccaDataStampa) = "S" Then
                actStampa.testo(11) = "X"
            End If

            currentRow.Reset(True)
            ' Every row, this first one included, carries group oldGruppo, which is 0 and never
            ' changes in this function.
            currentRow.gruppo = oldGruppo
            ' Incremented before assignment, so this outcome row is number 1.
            maxRiga += 1
            currentRow.riga = maxRiga


            'Stampo esito esame + parere competenza
            Qri = systemDB.VociLinguaElenco("EsitoEsame", currentRecord.elencoEsami(codiceEsame).stato)
            ' The note from entry 3782 is appended only when the exam is altered and statoComp is
            ' "S". Every other state prints the plain outcome.
            If currentRecord.elencoEsami(codiceEsame).stato = StatoEsame.Alterato Then
                If currentRecord.elencoEsami(codiceEsame).statoComp = "S" Then
                    Qri &= "  (" & systemDB.VociLingua(3782, "compatibile con i rischi professionali") & ")"
                End If
            End If
            ' The outcome, with any appended note, is cut at 135 characters, so a long outcome can
            ' lose part or all of the note. For example, a 120-character outcome keeps only the
            ' next 15 characters of what follows it, counting the two spaces and the bracket.
            currentRow.ore(0) = Left(Qri, 135)
            ' The outcome row is added before the state test, so an exam whose state is 0 or below
            ' still prints its outcome.
            actStampa.elencoRighe.Add(currentRow)

            'Faccio una riga vuota
            currentRow.Reset(True)
            ' The blank spacer row is added whatever the exam state. Once the header is written,
            ' the page therefore has at least the outcome row and this row.
            currentRow.gruppo = oldGruppo
            maxRiga += 1
            currentRow.riga = maxRiga
            ' Row 2 holds nothing but its group and number, which separates the outcome from the
            ' questionnaire.
            actStampa.elencoRighe.Add(currentRow)

            'stampo il questionario solo se l'esame è stato eseguito
            If currentRecord.elencoEsami(codiceEsame).stato > 0 Then
                'Definisco i valori minimi
                ReDim elem(4, CInt(currentRecord.elencoEsami(codiceEsame).numDomande))
                'Aggiungo il questionario a secondo del questionario
                'Visto che il tesserino non è identico provvedo a normalizzare il contenuto: salvando
                'all'interno del tesserino nello stesso campo metadocumentale due valori che possono
                'essere uguali ma riferirsi a domande diverse, in questo modo lo riporto all'aspetto
                'originale normalizzando sulle domande
                Select Case codiceEsame
                    ' This case and the others without a ReDim keep the grid size set from
                    ' numDomande. numDomande must be at least the highest slot written, 12 here,
                    ' or the assignment throws and the result is -1. No layout key is set, so each
                    ' slot uses the default two-column row or the "2 righe" split. Fields follow
                    ' the stored order, not the print order: slot 1 prints campo(6), slot 2
                    ' campo(0), slot 3 campo(7).
                    Case EsameQuestionario.CANCEROPOLMONE
                        '1	sesso		M/F	Sesso:
                        elem(1, 2) = systemDB.VociLingua(3220, "") 'Sesso:
                        ' Fields 0 to 5 are printed as stored, with no conversion.
                        elem(2, 2) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(1, 5) = systemDB.VociLingua(3221, "") 'N. Sigarette al giorno
                        elem(2, 5) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        elem(1, 7) = systemDB.VociLingua(3222, "") 'Da quanti anni ?
                        elem(2, 7) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        elem(1, 9) = systemDB.VociLingua(3223, "") 'Anni di esposizione
                        elem(2, 9) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(1, 10) = systemDB.VociLingua(3224, "") 'Anni di fumo
                        elem(2, 10) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(1, 12) = systemDB.VociLingua(3225, "") 'Anni liberi dal fumo
                        elem(2, 12) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(1, 1) = systemDB.VociLingua(3211, "") 'Emissione di sangue durante la tosse:
                        ' Fields 6 to 11 pass through convertSN before printing and alternate with
                        ' the raw fields in print order.
                        elem(2, 1) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(6))
                        elem(1, 3) = systemDB.VociLingua(3214, "") 'Sintomi di frequente insorgenza
                        elem(2, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(7))
                        elem(1, 4) = systemDB.VociLingua(3215, "") 'Disturbi respiratori in atto
                        elem(2, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(8))
                        elem(1, 6) = systemDB.VociLingua(3217, "") 'Raucedine persistente
                        elem(2, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(9))
                        elem(1, 8) = systemDB.VociLingua(3218, "") 'Dolore al petto o al braccio
                        elem(2, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        elem(1, 11) = systemDB.VociLingua(3219, "") 'Sonno con russamento?
                        elem(2, 11) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                    ' Same scheme over 19 slots, so numDomande must be at least 19. Fields 0 to 6
                    ' print as stored and fields 7 to 18 pass through convertSN. Entries 3241,
                    ' 3242 and 3243 each label several slots (3, 6 and 11; 15 and 16; 18 and 19),
                    ' so identical questions are told apart only by their slot position.
                    Case EsameQuestionario.CARDIOPATIEPARENTALI
                        '3	Sesso			M/F	Sesso:
                        elem(1, 3) = systemDB.VociLingua(3241, "")
                        elem(2, 3) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        '3	Sesso			M/F	Sesso:
                        elem(1, 6) = systemDB.VociLingua(3241, "")
                        elem(2, 6) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        '3	Sesso			M/F	Sesso:
                        elem(1, 11) = systemDB.VociLingua(3241, "")
                        elem(2, 11) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        '2	Morto a...anni			Morto a...anni:	Anni:
                        elem(1, 15) = systemDB.VociLingua(3242, "")
                        elem(2, 15) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(1, 16) = systemDB.VociLingua(3242, "")
                        elem(2, 16) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        '2	Di cosa è morto			Di cosa è morto:	Testo
                        elem(1, 18) = systemDB.VociLingua(3243, "")
                        elem(2, 18) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(1, 19) = systemDB.VociLingua(3243, "")
                        elem(2, 19) = currentRecord.elencoEsami(codiceEsame).campo(6)
                        '1	Infarto			Infarto	S/N
                        elem(1, 1) = systemDB.VociLingua(3226, "")
                        ' Converted fields are interleaved with the raw ones in slot order. For
                        ' example, slot 1 reads campo(7), slot 2 campo(8), slot 3 raw campo(0) and
                        ' slot 4 campo(9).
                        elem(2, 1) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(7))
                        '1	Ictus			Ictus	S/N
                        elem(1, 2) = systemDB.VociLingua(3228, "")
                        elem(2, 2) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(8))
                        '1	Ipertensione Arteriosa			Ipertensione Arteriosa	S/N
                        elem(1, 4) = systemDB.VociLingua(3229, "")
                        elem(2, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(9))
                        elem(1, 5) = systemDB.VociLingua(3230, "")
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        '1	Ipercolesterolemia			Ipercolesterolemia	S/N
                        elem(1, 7) = systemDB.VociLingua(3231, "")
                        elem(2, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                        elem(1, 8) = systemDB.VociLingua(3232, "")
                        elem(2, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(12))
                        elem(1, 9) = systemDB.VociLingua(3233, "")
                        elem(2, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(1, 10) = systemDB.VociLingua(3234, "")
                        elem(2, 10) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                        '1	Diabete			Diabete	S/N
                        elem(1, 12) = systemDB.VociLingua(3235, "")
                        elem(2, 12) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(15))
                        elem(1, 13) = systemDB.VociLingua(3236, "")
                        elem(2, 13) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(16))
                        elem(1, 14) = systemDB.VociLingua(3237, "")
                        elem(2, 14) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(17))
                        '1	Malattia Endrocrina			Malattia Endrocrina	S/N
                        elem(1, 17) = systemDB.VociLingua(3240, "")
                        elem(2, 17) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(18))
                    ' numDomande must be at least 16. Raw fields campo(0) to campo(6) fill even
                    ' slots 2, 4, 6, 10, 12, 14 and 16. Converted fields campo(7) to campo(15)
                    ' fill slots 1, 3, 5, 7, 8, 9, 11, 13 and 15. Labels 3515 and 3516 repeat
                    ' across several slots.
                    Case EsameQuestionario.SINTOMIROSS
                        '2	Comparsa o riacutizzazione dei sintomi			Comparsa o riacutizzazione dei sintomi	S/N
                        elem(1, 2) = systemDB.VociLingua(3515, "")
                        elem(2, 2) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        '2	Sintomi/patologie gastro-intestinali indotte			Sintomi/patologie gastro-intestinali indotte		Sintomi/patologie gastro-intestinali indotte	S/N
                        elem(1, 4) = systemDB.VociLingua(3516, "")
                        elem(2, 4) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        '2	Sintomi neurologici indotti			Sintomi neurologici indotti	S/N
                        elem(1, 6) = systemDB.VociLingua(3517, "")
                        elem(2, 6) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        '2	Sintomi/patologie gastro-intestinali indotte			Sintomi/patologie gastro-intestinali indotte		Sintomi/patologie gastro-intestinali indotte	S/N
                        elem(1, 10) = systemDB.VociLingua(3516, "")
                        elem(2, 10) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        '2	Comparsa o riacutizzazione dei sintomi			Comparsa o riacutizzazione dei sintomi	S/N
                        elem(1, 12) = systemDB.VociLingua(3515, "")
                        elem(2, 12) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(1, 14) = systemDB.VociLingua(3515, "")
                        elem(2, 14) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(1, 16) = systemDB.VociLingua(3515, "")
                        elem(2, 16) = currentRecord.elencoEsami(codiceEsame).campo(6)
                        '1	Sintomi insorti dopo inalazione esalazioni chimiche			Sintomi insorti dopo inalazione esalazioni chimiche		Sintomi insorti dopo inalazione esalazioni chimiche	S/N
                        elem(1, 1) = systemDB.VociLingua(3506, "")
                        elem(2, 1) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(7))
                        '1	Sintomi insorti dopo endoscopia dell'albero bronchiale			Sintomi insorti dopo endoscopia dell'albero bronchiale	S/N
                        elem(1, 3) = systemDB.VociLingua(3507, "")
                        elem(2, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(8))
                        '1	Sintomi insorti dopo interventi chirurgici			Sintomi insorti dopo interventi chirurgici	S/N
                        elem(1, 5) = systemDB.VociLingua(3508, "")
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(9))
                        '1	Sintomi insorti dopo intervento odontoiatrico			Sintomi insorti dopo intervento odontoiatrico	S/N
                        elem(1, 7) = systemDB.VociLingua(3509, "")
                        elem(2, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        '1	Sintomi insorti dopo terapie di immunizzazione			Sintomi insorti dopo terapie di immunizzazione	S/N
                        elem(1, 8) = systemDB.VociLingua(3510, "")
                        elem(2, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                        '1	Sintomi insorti dopo crisi asmatica			Sintomi insorti dopo crisi asmatica	S/N
                        elem(1, 9) = systemDB.VociLingua(3511, "")
                        elem(2, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(12))
                        '1	Sintomi cutanei indotti			Sintomi cutanei indotti	S/N
                        elem(1, 11) = systemDB.VociLingua(3512, "")
                        elem(2, 11) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        '1	Fastidio trattamenti antisifilitici pregressi			Fastidio trattamenti antisifilitici pregressi .	S/N
                        elem(1, 13) = systemDB.VociLingua(3513, "")
                        elem(2, 13) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                        '1	Fastidio trattamenti farmacologici pregressi			Fastidio trattamenti farmacologici pregressi	S/N
                        elem(1, 15) = systemDB.VociLingua(3514, "")
                        elem(2, 15) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(15))

                    ' Resized to slots 1 to 47 whatever numDomande is. Every slot from 1 to 47
                    ' gets a layout key, so the split-by-length rule never applies to this exam. A
                    ' slot with answers but no question text prints under the question of the slot
                    ' before it.
                    Case EsameQuestionario.VUED
                        'Definisco i valori minimi
                        ReDim elem(4, 47)
                        ' Slot 1 is a header row: it has no question text, and the column headings
                        ' from entries 3487 to 3489 go into columns 2 to 4.
                        elem(0, 1) = "S grassetto + S grassetto + S grassetto + S grassetto"
                        elem(2, 1) = systemDB.VociLingua(3487, "") 'Tipiche
                        elem(3, 1) = systemDB.VociLingua(3488, "") 'Non tipiche
                        elem(4, 1) = systemDB.VociLingua(3489, "") 'Esofagee
                        ' Key "S grassetto + S + S + S" sends the question to ore(6) and the three
                        ' answers to ore(11), ore(12) and ore(13) in the print loop.
                        elem(0, 2) = "S grassetto + S + S + S"
                        elem(1, 2) = systemDB.VociLingua(3490, "") 'Pirosi (bruciore allo stomaco)
                        elem(2, 2) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(21))
                        elem(3, 2) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(22))
                        elem(4, 2) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(23))
                        elem(0, 3) = "S grassetto + S + S + S"
                        elem(1, 3) = systemDB.VociLingua(3491, "") 'Che frequenza e durata dei sintomi ha negli ultimi 3 mesi?
                        ' Slots 3 and 4 form a pair in each column. Column 2 takes campo(24) and
                        ' campo(25), column 3 takes campo(26) and campo(27), and column 4 takes
                        ' campo(28) and campo(29). The first row is prefixed with the text of
                        ' entry 3470 and the second with entry 3471. Slots 10 and 11 repeat the
                        ' pattern with campo(33) to campo(38).
                        elem(2, 3) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(24))
                        elem(3, 3) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(26))
                        elem(4, 3) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(28))
                        elem(0, 4) = "S grassetto + S + S + S"
                        elem(2, 4) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(25))
                        elem(3, 4) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(27))
                        elem(4, 4) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(29))
                        ' A "solo domanda" slot prints just its question. The answers come from
                        ' the next slot, which has no question text of its own.
                        elem(0, 5) = "solo domanda"
                        elem(1, 5) = systemDB.VociLingua(3492, "") 'Se sì assume farmaci (per alleviare la sintomatologia)?
                        elem(0, 6) = "S grassetto + S + S + S"
                        ' Fields campo(0) to campo(20) are printed as stored, three per slot in
                        ' columns 2 to 4. They fill the answer slots that follow each medicine
                        ' question: 6, 8, 13, 15, 19, 21 and 24. Every other answer in this exam
                        ' passes through convertSN.
                        elem(2, 6) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(3, 6) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        elem(4, 6) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        elem(0, 7) = "solo domanda"
                        ' Entry 3493 labels both slot 7 and slot 14, so only the slot position
                        ' tells the two questions apart.
                        elem(1, 7) = systemDB.VociLingua(3493, "") ' ASSUMENDO FARMACI PER PIROSI (bruciore allo stomaco), con che efficacia?
                        elem(0, 8) = "S grassetto + S + S + S"
                        elem(2, 8) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(3, 8) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(4, 8) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(0, 9) = "S grassetto + S + S + S"
                        elem(1, 9) = systemDB.VociLingua(3494, "") ' In che misura hanno interferito con le sue normali attività nella vita quotidiana?
                        elem(2, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(30))
                        elem(3, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(31))
                        elem(4, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(32))
                        elem(0, 10) = "S grassetto + S + S + S"
                        elem(1, 10) = systemDB.VociLingua(3491, "") 'Che frequenza e durata dei sintomi ha negli ultimi 3 mesi?
                        elem(2, 10) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(33))
                        elem(3, 10) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(35))
                        elem(4, 10) = systemDB.VociLingua(3470, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(37))
                        elem(0, 11) = "S grassetto + S + S + S"
                        elem(2, 11) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(34))
                        elem(3, 11) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(36))
                        elem(4, 11) = systemDB.VociLingua(3471, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(38))
                        elem(0, 12) = "solo domanda"
                        elem(1, 12) = systemDB.VociLingua(3492, "") 'Se sì assume farmaci (per alleviare la sintomatologia) negli ultimi 3 mesi?
                        elem(0, 13) = "S grassetto + S + S + S"
                        elem(2, 13) = currentRecord.elencoEsami(codiceEsame).campo(6)
                        elem(3, 13) = currentRecord.elencoEsami(codiceEsame).campo(7)
                        elem(4, 13) = currentRecord.elencoEsami(codiceEsame).campo(8)
                        elem(0, 14) = "solo domanda"
                        elem(1, 14) = systemDB.VociLingua(3493, "") 'ASSUMENDO FARMACI PER RIGURGITO DELLO STOMACO, con che efficacia?
                        elem(0, 15) = "S grassetto + S + S + S"
                        elem(2, 15) = currentRecord.elencoEsami(codiceEsame).campo(9)
                        elem(3, 15) = currentRecord.elencoEsami(codiceEsame).campo(10)
                        elem(4, 15) = currentRecord.elencoEsami(codiceEsame).campo(11)
                        elem(0, 16) = "S grassetto + S + S + S"
                        elem(1, 16) = systemDB.VociLingua(3495, "") 'In che misura interferiscono con le sue normali attività nella vita quotidiana?
                        ' Slot 16 fills only column 2. Columns 3 and 4 are left unset in the grid.
                        elem(2, 16) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(39))
                        elem(0, 17) = "S grassetto + S + S + S"
                        elem(1, 17) = systemDB.VociLingua(3491, "") 'Che frequenza e durata dei sintomi ha negli ultimi 3 mesi?
                        ' Here the prefix changes per column (3472, 3473, 3474), whereas in slots
                        ' 3, 4, 10 and 11 one prefix applies to the whole row.
                        elem(2, 17) = systemDB.VociLingua(3472, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(40))
                        elem(3, 17) = systemDB.VociLingua(3473, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(41))
                        elem(4, 17) = systemDB.VociLingua(3474, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(42))
                        elem(0, 18) = "solo domanda"
                        elem(1, 18) = systemDB.VociLingua(3496, "") 'Se sì assume farmaci (per alleviare la sintomatologia)?
                        elem(0, 19) = "S grassetto + S + S + S"
                        elem(2, 19) = currentRecord.elencoEsami(codiceEsame).campo(12)
                        elem(3, 19) = currentRecord.elencoEsami(codiceEsame).campo(13)
                        elem(4, 19) = currentRecord.elencoEsami(codiceEsame).campo(14)
                        elem(0, 20) = "solo domanda"
                        elem(1, 20) = systemDB.VociLingua(3497, "") 'ASSUMENDO FARMACI PER FATICA A DEGLUTIRE, con che efficacia?
                        elem(0, 21) = "S grassetto + S + S + S"
                        elem(2, 21) = currentRecord.elencoEsami(codiceEsame).campo(15)
                        elem(3, 21) = currentRecord.elencoEsami(codiceEsame).campo(16)
                        elem(4, 21) = currentRecord.elencoEsami(codiceEsame).campo(17)
                        elem(0, 22) = "S grassetto + S + S + S"
                        elem(1, 22) = systemDB.VociLingua(3498, "") 'Che frequenza e durata dei sintomi ha negli ultimi 3 mesi? Difficoltà a deglutire
                        elem(2, 22) = systemDB.VociLingua(3472, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(43))
                        elem(3, 22) = systemDB.VociLingua(3473, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(44))
                        elem(4, 22) = systemDB.VociLingua(3474, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(45))
                        elem(0, 23) = "solo domanda"
                        elem(1, 23) = systemDB.VociLingua(3499, "") 'Se sì assume farmaci (per alleviare la sintomatologia)?
                        elem(0, 24) = "S grassetto + S + S + S"
                        elem(2, 24) = currentRecord.elencoEsami(codiceEsame).campo(18)
                        elem(3, 24) = currentRecord.elencoEsami(codiceEsame).campo(19)
                        elem(4, 24) = currentRecord.elencoEsami(codiceEsame).campo(20)
                        elem(0, 25) = "solo domanda"
                        elem(1, 25) = systemDB.VociLingua(3500, "") 'ASSUMENDO FARMACI PER DIFFICOLTÀ A DEGLUTIRE, con che efficacia?
                        elem(0, 26) = "S grassetto + S + S + S"
                        elem(2, 26) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(46))
                        elem(3, 26) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(47))
                        elem(4, 26) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(48))
                        elem(0, 27) = "solo domanda"
                        elem(1, 27) = systemDB.VociLingua(3501, "") 'In che misura interferiscono con le sue normali attività nella vita quotidiana?
                        elem(0, 28) = "S grassetto + S + S + S"
                        elem(2, 28) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(49))
                        elem(3, 28) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(50))
                        elem(4, 28) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(51))
                        elem(0, 29) = "S grassetto + S + S + S"
                        ' Slot 29 has no question text. Its three answers carry the prefixes 3475
                        ' to 3477 and print on the row after slot 28's answers.
                        elem(2, 29) = systemDB.VociLingua(3475, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(52))
                        elem(3, 29) = systemDB.VociLingua(3476, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(53))
                        elem(4, 29) = systemDB.VociLingua(3477, "") & ": " & convertSN(currentRecord.elencoEsami(codiceEsame).campo(54))
                        elem(0, 30) = "solo domanda"
                        elem(1, 30) = systemDB.VociLingua(3478, "") 'ASSUMENDO FARMACI PER PERDITA DI PESO, con che efficacia?
                        elem(0, 31) = "S grassetto + S + S + S"
                        ' From slot 31 on, each answer slot fills only column 2, with one
                        ' converted field per odd slot: campo(55) in slot 31 up to campo(63) in
                        ' slot 47.
                        elem(2, 31) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(55))
                        elem(0, 32) = "solo domanda"
                        elem(1, 32) = systemDB.VociLingua(3479, "")
                        elem(0, 33) = "S grassetto + S + S + S"
                        elem(2, 33) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(56))
                        elem(0, 34) = "solo domanda"
                        elem(1, 34) = systemDB.VociLingua(3480, "")
                        elem(0, 35) = "S grassetto + S + S + S"
                        elem(2, 35) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(57))
                        elem(0, 36) = "solo domanda"
                        elem(1, 36) = systemDB.VociLingua(3481, "") 'Negli ultimi 2 mesi, ha sofferto di nausea?
                        elem(0, 37) = "S grassetto + S + S + S"
                        elem(2, 37) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(58))
                        elem(0, 38) = "solo domanda"
                        elem(1, 38) = systemDB.VociLingua(3482, "") 'Se sì assume farmaci (per alleviare la sintomatologia)?
                        elem(0, 39) = "S grassetto + S + S + S"
                        elem(2, 39) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(59))
                        elem(0, 40) = "solo domanda"
                        elem(1, 40) = systemDB.VociLingua(3483, "") 'ASSUMENDO FARMACI PER NAUSEA, con che efficacia?
                        elem(0, 41) = "S grassetto + S + S + S"
                        elem(2, 41) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(60))
                        elem(0, 42) = "solo domanda"
                        elem(1, 42) = systemDB.VociLingua(3484, "") 'In che misura interferiscono con le sue normali attività nella vita quotidiana?
                        elem(0, 43) = "S grassetto + S + S + S"
                        elem(2, 43) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(61))
                        elem(0, 44) = "solo domanda"
                        elem(1, 44) = systemDB.VociLingua(3485, "") 'Negli ultimi 2 mesi, ha sofferto di vomito?
                        elem(0, 45) = "S grassetto + S + S + S"
                        elem(2, 45) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(62))
                        elem(0, 46) = "solo domanda"
                        elem(1, 46) = systemDB.VociLingua(3486, "") 'Se sì assume farmaci (per alleviare la sintomatologia)?
                        elem(0, 47) = "S grassetto + S + S + S"
                        elem(2, 47) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(63))
                    ' Resized to slots 1 to 10. Slot 2 is a header with column headings only.
                    ' Slots 3 to 9 each take two converted fields: slot r reads campo(2r-5) and
                    ' campo(2r-4), so slot 3 uses campo(1) and campo(2) and slot 9 uses campo(13)
                    ' and campo(14).
                    Case EsameQuestionario.STANCHEZZACRONICA
                        '1	Domanda			Domanda	DD/S
                        ReDim elem(4, 10)
                        ' Slot 1 prints only the introductory question. Slot 2 then supplies the
                        ' two column headings from entries 3459 and 3460.
                        elem(0, 1) = "solo domanda"
                        elem(1, 1) = systemDB.VociLingua(3458, "") 'Lei ha avuto nelle ultime 4 settimane uno dei seguenti sintomi:
                        elem(0, 2) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 2) = systemDB.VociLingua(3459, "") 'Temperatura corporea elevata
                        elem(3, 2) = systemDB.VociLingua(3460, "") 'Tonsille ingrossate o dolorose
                        ' Slot 10 is filled before slots 3 to 9, but the print loop walks slots by
                        ' index, so the order of assignments never changes the printed order. Slot
                        ' 10 has no layout key and holds the raw text campo(0). It prints in the
                        ' default layout, or as two rows when longer than 60 characters.
                        elem(1, 10) = systemDB.VociLingua(3468, "") 'Altri sintomi:
                        elem(2, 10) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(0, 3) = "DD grassetto + S + S"
                        elem(1, 3) = systemDB.VociLingua(3461, "") 'Dolore muscolare persistente o che va e viene
                        elem(2, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(1))
                        elem(3, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(2))
                        elem(0, 4) = "DD grassetto + S + S"
                        elem(1, 4) = systemDB.VociLingua(3462, "") 'Frequenti mal di testa in un nuovo modello
                        elem(2, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(3))
                        elem(3, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(4))
                        elem(0, 5) = "DD grassetto + S + S"
                        elem(1, 5) = systemDB.VociLingua(3463, "") 'Dolori articolari ma non tumefazione
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(5))
                        elem(3, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(6))
                        elem(0, 6) = "DD grassetto + S + S"
                        elem(1, 6) = systemDB.VociLingua(3464, "") 'Gonfiore o dolorabilita' ai linfonodi posteriori
                        elem(2, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(7))
                        elem(3, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(8))
                        elem(0, 7) = "DD grassetto + S + S"
                        elem(1, 7) = systemDB.VociLingua(3465, "") 'Mal di gola in nuovo modello
                        elem(2, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(9))
                        elem(3, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        elem(0, 8) = "DD grassetto + S + S"
                        elem(1, 8) = systemDB.VociLingua(3466, "") 'Estrema stanchezza che le impedisce di fare le normali attività
                        elem(2, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                        elem(3, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(12))
                        elem(0, 9) = "DD grassetto + S + S"
                        elem(1, 9) = systemDB.VociLingua(3467, "") 'Stanchezza che dura per più di 6 mesi o ricorrente
                        elem(2, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(3, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                    ' Resized to slots 1 to 32, laid out as three blocks of seven (2 to 8, 9 to
                    ' 15, 16 to 22) followed by single-answer slots 23 to 32. Each block has two
                    ' header slots, four condition slots and an age slot. Assignments are grouped
                    ' by topic rather than by slot, which does not affect the printed order.
                    Case EsameQuestionario.ANAMNESIFAMILIARE
                        '1	Cardiopatia					S/N
                        ReDim elem(4, 32)
                        ' Slot 1 has no layout key. It prints in the default layout unless its
                        ' question text exceeds 60 characters, in which case it takes two rows.
                        elem(1, 1) = systemDB.VociLingua(3564, "") 'Padre, nonni paterni , madre e nonni materni affetti da:
                        ' Slot 1's answer is an empty string, so in the default layout only its
                        ' question appears.
                        elem(2, 1) = ""
                        elem(0, 2) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 2) = systemDB.VociLingua(3570, "") 'Cardiopatia
                        elem(0, 3) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 3) = systemDB.VociLingua(3573, "") 'Padre
                        elem(3, 3) = systemDB.VociLingua(3574, "") 'Nonni paterni
                        elem(0, 9) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 9) = systemDB.VociLingua(3571, "") 'Madre
                        elem(0, 10) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 10) = systemDB.VociLingua(3573, "") 'Padre
                        elem(3, 10) = systemDB.VociLingua(3574, "") 'Nonni paterni
                        elem(0, 16) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 16) = systemDB.VociLingua(3572, "") 'Nonni
                        elem(0, 17) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 17) = systemDB.VociLingua(3573, "") 'Padre
                        elem(3, 17) = systemDB.VociLingua(3574, "") 'Nonni paterni
                        elem(0, 23) = "DD grassetto + S grassetto + S grassetto"
                        elem(2, 23) = systemDB.VociLingua(3575, "") 'Figli
                        ' Slot 32 holds the raw text campo(0) and, like slots 24 to 31, has no
                        ' layout key.
                        elem(1, 32) = systemDB.VociLingua(3584, "") 'Specificare
                        elem(2, 32) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(0, 8) = "DD grassetto + S + S"
                        elem(1, 8) = systemDB.VociLingua(3569, "") 'Età(in anni)
                        ' The age slots 8, 15 and 22 take the raw pairs campo(1) and campo(2),
                        ' campo(3) and campo(4), and campo(5) and campo(6).
                        elem(2, 8) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        elem(3, 8) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        elem(0, 15) = "DD grassetto + S + S"
                        elem(1, 15) = systemDB.VociLingua(3569, "") 'Età(in anni)
                        elem(2, 15) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(3, 15) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(0, 22) = "DD grassetto + S + S"
                        elem(1, 22) = systemDB.VociLingua(3569, "") 'Età(in anni)
                        elem(2, 22) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(3, 22) = currentRecord.elencoEsami(codiceEsame).campo(6)
                        elem(1, 27) = systemDB.VociLingua(3579, "") 'Causa della morte
                        elem(2, 27) = currentRecord.elencoEsami(codiceEsame).campo(7)
                        ' Slots 27, 30 and 31 print raw campo(7) to campo(9). Slots 24 to 26, 28
                        ' and 29 print converted campo(34) to campo(38).
                        elem(1, 30) = systemDB.VociLingua(3582, "") 'Malformazione Congenite
                        elem(2, 30) = currentRecord.elencoEsami(codiceEsame).campo(8)
                        elem(1, 31) = systemDB.VociLingua(3583, "") 'Specificare
                        elem(2, 31) = currentRecord.elencoEsami(codiceEsame).campo(9)
                        elem(0, 4) = "DD grassetto + S + S"
                        elem(1, 4) = systemDB.VociLingua(3565, "") 'Ipertensione
                        ' The condition slots read campo(10 + 6c + 2b) and the field after it.
                        ' Here c counts the labels 3565 to 3568 from 0 and b is the block, 0 to 2.
                        ' For example, label 3567 in block 1, slot 13, reads campo(24) and
                        ' campo(25).
                        elem(2, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        elem(3, 4) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                        elem(0, 11) = "DD grassetto + S + S"
                        elem(1, 11) = systemDB.VociLingua(3565, "") 'Ipertensione
                        elem(2, 11) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(12))
                        elem(3, 11) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(0, 18) = "DD grassetto + S + S"
                        elem(1, 18) = systemDB.VociLingua(3565, "") 'Ipertensione
                        elem(2, 18) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                        elem(3, 18) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(15))
                        elem(0, 5) = "DD grassetto + S + S"
                        elem(1, 5) = systemDB.VociLingua(3566, "") 'INFARTO
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(16))
                        elem(3, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(17))
                        elem(0, 12) = "DD grassetto + S + S"
                        elem(1, 12) = systemDB.VociLingua(3566, "") 'INFARTO
                        elem(2, 12) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(18))
                        elem(3, 12) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(19))
                        elem(0, 19) = "DD grassetto + S + S"
                        elem(1, 19) = systemDB.VociLingua(3566, "") 'INFARTO
                        elem(2, 19) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(20))
                        elem(3, 19) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(21))
                        elem(0, 6) = "DD grassetto + S + S"
                        elem(1, 6) = systemDB.VociLingua(3567, "") 'Ictus cerebri
                        elem(2, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(22))
                        elem(3, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(23))
                        elem(0, 13) = "DD grassetto + S + S"
                        elem(1, 13) = systemDB.VociLingua(3567, "") 'Ictus cerebri
                        elem(2, 13) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(24))
                        elem(3, 13) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(25))
                        elem(0, 20) = "DD grassetto + S + S"
                        elem(1, 20) = systemDB.VociLingua(3567, "") 'Ictus cerebri
                        elem(2, 20) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(26))
                        elem(3, 20) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(27))
                        elem(0, 7) = "DD grassetto + S + S"
                        elem(1, 7) = systemDB.VociLingua(3568, "") 'Diabete
                        elem(2, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(28))
                        elem(3, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(29))
                        elem(0, 14) = "DD grassetto + S + S"
                        elem(1, 14) = systemDB.VociLingua(3568, "") 'Diabete
                        elem(2, 14) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(30))
                        elem(3, 14) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(31))
                        elem(0, 21) = "DD grassetto + S + S"
                        elem(1, 21) = systemDB.VociLingua(3568, "") 'Diabete
                        elem(2, 21) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(32))
                        elem(3, 21) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(33))
                        ' Slots 24 to 29 have no layout key. Each prints as a default two-column
                        ' row, or as two rows when its question exceeds 60 characters.
                        elem(1, 24) = systemDB.VociLingua(3576, "") 'Neoplasia cerebrale
                        elem(2, 24) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(34))
                        elem(1, 25) = systemDB.VociLingua(3577, "") 'Dislipidemia
                        elem(2, 25) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(35))
                        elem(1, 26) = systemDB.VociLingua(3578, "") 'Epatopatia/insufficienza epatica
                        elem(2, 26) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(36))
                        elem(1, 28) = systemDB.VociLingua(3580, "") 'Allergie
                        elem(2, 28) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(37))
                        elem(1, 29) = systemDB.VociLingua(3581, "") 'Specificare
                        elem(2, 29) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(38))

                    ' Resized to slots 1 to 20, and every answer here passes through convertXb.
                    ' Slots 1, 2 and 14 are headers. Slots 3 to 13 read campo(3r-8) to
                    ' campo(3r-6). Because header 14 takes no fields, slots 15 to 19 read
                    ' campo(3r-11) to campo(3r-9). For example, slot 3 uses campo(1) to campo(3)
                    ' and slot 19 uses campo(46) to campo(48).
                    Case EsameQuestionario.ANAMNESIREMOTA
                        '1	Intervento per dislipidemia			Intervento per dislipidemia	S/N
                        ReDim elem(4, 20)
                        ' The free text campo(0) goes in slot 20 with an upper-cased label and no
                        ' layout key, so it prints last. It uses the default layout, or two rows
                        ' when longer than 60 characters.
                        elem(1, 20) = UCase(systemDB.VociLingua(3560, "")) 'Anamnesi remota
                        elem(2, 20) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        ' Slot 1 puts the column headings from entries 3561 to 3563 into columns 2
                        ' to 4, and its question column stays unset.
                        elem(0, 1) = "S grassetto + S grassetto + S grassetto + S grassetto"
                        elem(2, 1) = systemDB.VociLingua(3561, "") 'Malattie
                        elem(3, 1) = systemDB.VociLingua(3562, "") 'Ricoveri (anni)
                        elem(4, 1) = systemDB.VociLingua(3563, "") 'Interventi chirurgici (anni)
                        elem(0, 2) = "S grassetto + S grassetto + S grassetto + S grassetto"
                        ' Slots 2 and 14 carry only an upper-cased section title, in the header
                        ' layout, with no answers.
                        elem(1, 2) = UCase(systemDB.VociLingua(3542, "")) 'Cardiologiche
                        elem(0, 3) = "S grassetto + S + S + S"
                        elem(1, 3) = systemDB.VociLingua(3544, "") 'Intervento per dislipidemia
                        elem(2, 3) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(1))
                        elem(3, 3) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(2))
                        elem(4, 3) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(3))
                        elem(0, 4) = "S grassetto + S + S + S"
                        elem(1, 4) = systemDB.VociLingua(3545, "") 'Ipertensione
                        elem(2, 4) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(4))
                        elem(3, 4) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(5))
                        elem(4, 4) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(6))
                        elem(0, 5) = "S grassetto + S + S + S"
                        elem(1, 5) = systemDB.VociLingua(3546, "") 'Fibrillazione parossistica
                        elem(2, 5) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(7))
                        elem(3, 5) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(8))
                        elem(4, 5) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(9))
                        elem(0, 6) = "S grassetto + S + S + S"
                        elem(1, 6) = systemDB.VociLingua(3547, "") 'Infarto della.................parete
                        elem(2, 6) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(10))
                        elem(3, 6) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(11))
                        elem(4, 6) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(12))
                        elem(0, 7) = "S grassetto + S + S + S"
                        elem(1, 7) = systemDB.VociLingua(3548, "") 'Insufficienza cardiaca
                        elem(2, 7) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(3, 7) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(14))
                        elem(4, 7) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(15))
                        elem(0, 8) = "S grassetto + S + S + S"
                        elem(1, 8) = systemDB.VociLingua(3549, "") 'Adenopatie (safeneo)
                        elem(2, 8) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(16))
                        elem(3, 8) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(17))
                        elem(4, 8) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(18))
                        elem(0, 9) = "S grassetto + S + S + S"
                        elem(1, 9) = systemDB.VociLingua(3550, "") 'Cardiostimolatore
                        elem(2, 9) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(19))
                        elem(3, 9) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(20))
                        elem(4, 9) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(21))
                        elem(0, 10) = "S grassetto + S + S + S"
                        elem(1, 10) = systemDB.VociLingua(3551, "") 'Defibrillatore
                        elem(2, 10) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(22))
                        elem(3, 10) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(23))
                        elem(4, 10) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(24))
                        elem(0, 11) = "S grassetto + S + S + S"
                        elem(1, 11) = systemDB.VociLingua(3552, "") 'Valvulopatie
                        elem(2, 11) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(25))
                        elem(3, 11) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(26))
                        elem(4, 11) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(27))
                        elem(0, 12) = "S grassetto + S + S + S"
                        elem(1, 12) = systemDB.VociLingua(3553, "") 'Angioplastica
                        elem(2, 12) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(28))
                        elem(3, 12) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(29))
                        elem(4, 12) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(30))
                        elem(0, 13) = "S grassetto + S + S + S"
                        elem(1, 13) = systemDB.VociLingua(3554, "") 'By-Pass
                        elem(2, 13) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(31))
                        elem(3, 13) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(32))
                        elem(4, 13) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(33))
                        elem(0, 14) = "S grassetto + S grassetto + S grassetto + S grassetto"
                        elem(1, 14) = UCase(systemDB.VociLingua(3543, "")) 'Internistiche
                        elem(0, 15) = "S grassetto + S + S + S"
                        elem(1, 15) = systemDB.VociLingua(3555, "") 'Infezioni respiratorie ricorrenti
                        elem(2, 15) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(34))
                        elem(3, 15) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(35))
                        elem(4, 15) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(36))
                        elem(0, 16) = "S grassetto + S + S + S"
                        elem(1, 16) = systemDB.VociLingua(3556, "") 'Virus dell'epatite
                        elem(2, 16) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(37))
                        elem(3, 16) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(38))
                        elem(4, 16) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(39))
                        elem(0, 17) = "S grassetto + S + S + S"
                        elem(1, 17) = systemDB.VociLingua(3557, "") 'Alcolismo
                        elem(2, 17) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(40))
                        elem(3, 17) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(41))
                        elem(4, 17) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(42))
                        elem(0, 18) = "S grassetto + S + S + S"
                        elem(1, 18) = systemDB.VociLingua(3558, "") 'Insufficienza renale
                        elem(2, 18) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(43))
                        elem(3, 18) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(44))
                        elem(4, 18) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(45))
                        elem(0, 19) = "S grassetto + S + S + S"
                        elem(1, 19) = systemDB.VociLingua(3559, "") 'Altre malattie importanti
                        elem(2, 19) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(46))
                        elem(3, 19) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(47))
                        elem(4, 19) = convertXb(currentRecord.elencoEsami(codiceEsame).campo(48))
                    ' No ReDim here, so numDomande must be at least 18. Six groups of three slots
                    ' repeat labels 5163, 5164 and 5165. Group g (0 to 5) prints raw campo(g) in
                    ' slot 3g+1 and converted campo(6+2g) and campo(7+2g) in the next two slots.
                    ' For example, group 2 fills slot 7 from campo(2) and slots 8 and 9 from
                    ' campo(10) and campo(11).
                    Case EsameQuestionario.MILLERYOUNGER
                        '1	Il suo udito è peggiorato negli ultimi 2 anni?			Peggioramento	S/N
                        elem(1, 1) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 1) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(1, 2) = systemDB.VociLingua(5164, "")
                        elem(2, 2) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(6))
                        elem(1, 3) = systemDB.VociLingua(5165, "")
                        elem(2, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(7))
                        elem(1, 4) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 4) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        elem(1, 5) = systemDB.VociLingua(5164, "")
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(8))
                        elem(1, 6) = systemDB.VociLingua(5165, "")
                        elem(2, 6) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(9))
                        elem(1, 7) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 7) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        elem(1, 8) = systemDB.VociLingua(5164, "")
                        elem(2, 8) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(10))
                        elem(1, 9) = systemDB.VociLingua(5165, "")
                        elem(2, 9) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(11))
                        elem(1, 10) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 10) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(1, 11) = systemDB.VociLingua(5164, "")
                        elem(2, 11) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(12))
                        elem(1, 12) = systemDB.VociLingua(5165, "")
                        elem(2, 12) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(1, 13) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 13) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(1, 14) = systemDB.VociLingua(5164, "")
                        elem(2, 14) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                        elem(1, 15) = systemDB.VociLingua(5165, "")
                        elem(2, 15) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(15))
                        elem(1, 16) = systemDB.VociLingua(5163, "") 'Il suo udito è peggiorato negli ultimi 2 anni?
                        elem(2, 16) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(1, 17) = systemDB.VociLingua(5164, "")
                        elem(2, 17) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(16))
                        elem(1, 18) = systemDB.VociLingua(5165, "")
                        elem(2, 18) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(17))
                    ' No ReDim here, so numDomande must be at least 32. Raw fields campo(0) to
                    ' campo(12) and converted fields campo(13) to campo(28) are interleaved by
                    ' question. Label 3221 is reused on slots 2, 4, 6 and 8. Slots 30 to 32 print
                    ' list entries chosen by campo(29) to campo(31).
                    Case EsameQuestionario.SINTOMIOCULARI
                        elem(1, 1) = systemDB.VociLingua(5690, "") & " " & systemDB.VociLingua(5691, "") 'Presente da....Che tipo
                        ' This label joins two entries with a space, and slot 9 joins its label
                        ' the same way.
                        elem(2, 1) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(13))
                        elem(1, 2) = systemDB.VociLingua(3221, "")
                        elem(2, 2) = currentRecord.elencoEsami(codiceEsame).campo(0)
                        elem(1, 3) = systemDB.VociLingua(5692, "") 'Facile affaticabilità visiva ?
                        elem(2, 3) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(14))
                        elem(1, 4) = systemDB.VociLingua(3221, "")
                        elem(2, 4) = currentRecord.elencoEsami(codiceEsame).campo(1)
                        elem(1, 5) = systemDB.VociLingua(5693, "") 'Alterazioni del visus negli ultimi 6 mesi ?
                        elem(2, 5) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(15))
                        elem(1, 6) = systemDB.VociLingua(3221, "")
                        elem(2, 6) = currentRecord.elencoEsami(codiceEsame).campo(2)
                        elem(1, 7) = systemDB.VociLingua(5694, "") 'Si tratta di pz diabetico ?
                        elem(2, 7) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(16))
                        elem(1, 8) = systemDB.VociLingua(3221, "")
                        elem(2, 8) = currentRecord.elencoEsami(codiceEsame).campo(3)
                        elem(1, 9) = systemDB.VociLingua(5695, "") & " " & systemDB.VociLingua(5696, "") 'Da quanti anni? Trattamento (%Papaverina o Inst)
                        elem(2, 9) = currentRecord.elencoEsami(codiceEsame).campo(4)
                        elem(1, 10) = systemDB.VociLingua(5697, "")
                        elem(2, 10) = currentRecord.elencoEsami(codiceEsame).campo(5)
                        elem(1, 11) = systemDB.VociLingua(5699, "") 'Da quanti anni ?
                        elem(2, 11) = currentRecord.elencoEsami(codiceEsame).campo(6)
                        ' Slots 12 to 15 use converted campo(17) to campo(20), while slots 16 to
                        ' 19 return to raw campo(7) to campo(10).
                        elem(1, 12) = systemDB.VociLingua(5700, "") 'Ha iniziato ad avvertire difficoltà nella lettura ?
                        elem(2, 12) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(17))
                        elem(1, 13) = systemDB.VociLingua(5701, "") 'Ha mai riportato danni o complicanze?
                        elem(2, 13) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(18))
                        elem(1, 14) = systemDB.VociLingua(5702, "") 'Ha mai portato occhiali o lenti a contatto ?
                        elem(2, 14) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(19))
                        elem(1, 15) = systemDB.VociLingua(5703, "") 'Ha mai portato il cerotto ?
                        elem(2, 15) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(20))
                        elem(1, 16) = systemDB.VociLingua(5704, "") 'Se sì, per quale problema
                        elem(2, 16) = currentRecord.elencoEsami(codiceEsame).campo(7)
                        elem(1, 17) = systemDB.VociLingua(5705, "") 'Se sì, per quale trattamento ?
                        elem(2, 17) = currentRecord.elencoEsami(codiceEsame).campo(8)
                        elem(1, 18) = systemDB.VociLingua(5706, "") 'Ha avuto un bruciore o irritazione negli ultimi 4 giorni ?
                        elem(2, 18) = currentRecord.elencoEsami(codiceEsame).campo(9)
                        elem(1, 19) = systemDB.VociLingua(5707, "") 'Ha avuto secrezione comica o muco occhiaia ?
                        elem(2, 19) = currentRecord.elencoEsami(codiceEsame).campo(10)
                        elem(1, 20) = systemDB.VociLingua(5708, "") 'E' portatore di protesi oculare  ?
                        elem(2, 20) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(21))
                        elem(1, 21) = systemDB.VociLingua(5709, "") 'Di che tipo ?
                        elem(2, 21) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(22))
                        elem(1, 22) = systemDB.VociLingua(5710, "") 'Da quando è diventato portatore  ?
                        elem(2, 22) = currentRecord.elencoEsami(codiceEsame).campo(11)
                        elem(1, 23) = systemDB.VociLingua(5711, "") 'Ha avuto patologie agli occhi in età pediatrica  ?
                        elem(2, 23) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(23))
                        elem(1, 24) = systemDB.VociLingua(5712, "") 'Sono stati praticati esami diagnostici risultati validi ?
                        elem(2, 24) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(24))
                        elem(1, 25) = systemDB.VociLingua(5714, "") 'Presenza di tenesmo oculare
                        elem(2, 25) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(25))
                        elem(1, 26) = systemDB.VociLingua(5715, "") 'Presenza di secrezione oculare
                        elem(2, 26) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(26))
                        elem(1, 27) = systemDB.VociLingua(5716, "") 'Prurito agli occhi
                        elem(2, 27) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(27))
                        elem(1, 28) = systemDB.VociLingua(5717, "") 'Secchezza oculare
                        elem(2, 28) = convertSN(currentRecord.elencoEsami(codiceEsame).campo(28))
                        elem(1, 29) = systemDB.VociLingua(5718, "") 'Presenta annebbiamento visivo
                        elem(2, 29) = currentRecord.elencoEsami(codiceEsame).campo(12)
                        elem(1, 30) = systemDB.VociLingua(5797, "") 'AuditC Domanda...1
                        ' The literal "@@@@@" selects entry 1 of the list. Any other value goes
                        ' through CInt and is used as the entry index, so "3" selects entry 3 of
                        ' "AuditC_1". A value CInt cannot parse throws and ends in the Catch with
                        ' -1. maxDom only holds this index and is overwritten for each of the
                        ' three slots.
                        If currentRecord.elencoEsami(codiceEsame).campo(29) = "@@@@@" Then
                            maxDom = 1
                        Else
                            maxDom = CInt(currentRecord.elencoEsami(codiceEsame).campo(29))
                        End If
                        ' VociLinguaElenco takes a list name and a position, the same call shape
                        ' used for the exam outcome with list "EsitoEsame".
                        elem(2, 30) = systemDB.VociLinguaElenco("AuditC_1", maxDom)
                        elem(1, 31) = systemDB.VociLingua(5798, "") 'AuditC Domanda...2
                        If currentRecord.elencoEsami(codiceEsame).campo(30) = "@@@@@" Then
                            maxDom = 1
                        Else
                            maxDom = CInt(currentRecord.elencoEsami(codiceEsame).campo(30))
                        End If
                        elem(2, 31) = systemDB.VociLinguaElenco("AuditC_2", maxDom)
                        elem(1, 32) = systemDB.VociLingua(5799, "") 'AuditC Domanda...3
                        If currentRecord.elencoEsami(codiceEsame).campo(31) = "@@@@@" Then
                            maxDom = 1
                        Else
                            maxDom = CInt(currentRecord.elencoEsami(codiceEsame).campo(31))
                        End If
                        elem(2, 32) = systemDB.VociLinguaElenco("AuditC_3", maxDom)
                    ' An exam code without a case of its own gets one row carrying the fixed
                    ' message in ore(1). elem is then shrunk to slot 0 only, so the print loop
                    ' below runs zero times.
                    Case Else
                        ' This message row takes the next number after the blank row, which is 3.
                        currentRow.Reset(True)
                        currentRow.gruppo = oldGruppo
                        maxRiga += 1
                        currentRow.riga = maxRiga
                        Qri = "Stampa non ancora realizzata"
                        ' The message goes to ore(1), the same position used by the second row of
                        ' a "2 righe" slot.
                        currentRow.ore(1) = Left(Qri, 135)
                        actStampa.elencoRighe.Add(currentRow)
                        ReDim elem(4, 0)
                End Select
                ' Prints slots 1 up to the grid's upper bound, in index order, skipping slot 0.
                ' For cases without a ReDim, that bound is numDomande.
                For i As Integer = 1 To elem.GetUpperBound(1)
                    ' Only slots without a layout key are measured. In VB string equality an unset
                    ' key compares equal to the empty string, so unset keys count as empty. If the
                    ' question or the first answer is longer than 60 characters, the slot becomes
                    ' "2 righe". For example, a 72-character question with a 5-character answer
                    ' gets two rows, while 60 and 60 stay on one default row. Slots that already
                    ' have a key are never split, whatever their length.
                    If elem(0, i) = "" Then
                        ' Length is measured on the full text before the 135-character cut, so a
                        ' 100-character question is split onto its own row and printed whole.
                        If elem(1, i).Length > 60 Or elem(2, i).Length > 60 Then
                            elem(0, i) = "2 righe"
                        End If
                    End If
                    ' The layout key chooses which ore positions receive the texts. Matching is on
                    ' the exact key text, so a key that matches no Case falls to Case Else and
                    ' prints in the default layout.
                    Select Case elem(0, i)
                        ' The question goes in ore(0) on one row and the first answer in ore(1) on
                        ' the next, each cut at 135 characters. Columns 3 and 4 of the slot are
                        ' not printed.
                        Case "2 righe"
                            ' Each of the two rows takes its own number from maxRiga. If the
                            ' previous row was 5, the question row is 6 and the answer row 7.
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(0) = Left(elem(1, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(1) = Left(elem(2, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' Prints only the question, in ore(0). Any answers stored in the slot are
                        ' ignored.
                        Case "solo domanda"
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(0) = Left(elem(1, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' The question goes to ore(2) and columns 2 and 3 to ore(8) and ore(9).
                        ' Column 4 is ignored, and the cases using this key fill at most columns 1
                        ' to 3.
                        Case "DD grassetto + S grassetto + S grassetto"
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(2) = Left(elem(1, i), 135)
                            currentRow.ore(8) = Left(elem(2, i), 135)
                            currentRow.ore(9) = Left(elem(3, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' Uses the same question position, ore(2), but the two answers go to
                        ' ore(12) and ore(13). Header rows and answer rows of the two-answer
                        ' tables therefore use different ore positions.
                        Case "DD grassetto + S + S"
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(2) = Left(elem(1, i), 135)
                            currentRow.ore(12) = Left(elem(2, i), 135)
                            currentRow.ore(13) = Left(elem(3, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' Four-column header layout: the question goes to ore(6) and columns 2 to
                        ' 4 to ore(7), ore(8) and ore(9).
                        Case "S grassetto + S grassetto + S grassetto + S grassetto"
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(6) = Left(elem(1, i), 135)
                            currentRow.ore(7) = Left(elem(2, i), 135)
                            currentRow.ore(8) = Left(elem(3, i), 135)
                            currentRow.ore(9) = Left(elem(4, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' Four-column answer layout: the question goes to ore(6) and the answers
                        ' to ore(11), ore(12) and ore(13). The answers sit in different positions
                        ' from the header row above them.
                        Case "S grassetto + S + S + S"
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(6) = Left(elem(1, i), 135)
                            currentRow.ore(11) = Left(elem(2, i), 135)
                            currentRow.ore(12) = Left(elem(3, i), 135)
                            currentRow.ore(13) = Left(elem(4, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                        ' Default for slots with no key, or an unrecognised key, that were not
                        ' split. The question goes to ore(2) and the first answer to ore(5);
                        ' columns 3 and 4 are not printed.
                        Case Else
                            currentRow.Reset(True)
                            currentRow.gruppo = oldGruppo
                            maxRiga += 1
                            currentRow.riga = maxRiga
                            currentRow.ore(2) = Left(elem(1, i), 135)
                            currentRow.ore(5) = Left(elem(2, i), 135)
                            actStampa.elencoRighe.Add(currentRow)
                    End Select
                Next
            End If

            'Scrivo il report
            'Fine Esito esame

            ris = 1
        Catch ex As Exception
            ' ExceptionMessage reports the error and nothing is rethrown, so the caller learns of
            ' the failure only through the -1 result.
            ExceptionMessage(ex)
            ris = -1
        End Try
        ' Single exit point: both the early Exit Try and the Catch fall through to here.
        Return ris
    End Function

#End Region

End Module
