Partial Module FunzioniStampa

    ''' <summary>
    ''' Appends the biostatistics chapter rows to actStampa. lavoratoriDitta drives the age, sex,
    ''' seniority, injury and pathology figures. elencoPrestazioni drives the judgement, symptom and
    ''' exam tables, and mansioniDitta drives the per-role exam tables. Returns 1 on success and -1
    ''' after any exception.
    ''' </summary>
    Private Function riempiTab_Relazione_cap_05(ByRef actStampa As Record_Stampa_Tes, ByRef numRiga As Integer, ByRef numGruppo As Integer, ByVal codiceDitta As Integer, ByVal mansioniDitta As List(Of Integer), ByVal lavoratoriDitta As List(Of Integer), ByVal dataInizio As Date, ByVal dataFine As Date, ByVal elencoPrestazioni As List(Of Record_Prestazione)) As Integer

        ' Every row of the chapter is built on this one detail record. Each row calls Reset(True),
        ' sets gruppo and the incremented numRiga, fills any ore columns and then calls
        ' actStampa.elencoRighe.Add. Each ore index picks a column slot. The judgement, symptom
        ' and pathology tables use the same slots: 4 for the row label, 20 for the count and 21
        ' for the percentage or the compatible count. The exam tables use 10, 19, 20 and 21
        ' instead.
        Dim actDettaglio As New Record_Stampa_Det
        ' Each of these tables is indexed (field, entry) and starts as Nothing. Entry counts of 0
        ' keep every loop from touching a table before its first ReDim.
        Dim elencoPatolCompl(,), elencoGiudIdone(,), elencoConvenzCond(,), elencoSegniClin(,), elencoEsamiIntegr(,) As String
        ' qtaCateg and qtaPrescriz hold one counter per limitation or prescription category. They
        ' are raised only while G records are scanned, and they are sized from the language lists
        ' at the start of the Try block.
        Dim qtaCateg(), qtaPrescriz() As Integer
        ' Filled near the end with the sopralluogo codes of codiceDitta in the period. It is read
        ' only by the last section of the chapter.
        Dim elencoSopralluoghi As List(Of Integer)
        Dim testo As String = ""
        Dim testo1 As String = ""
        Dim j As Integer
        Dim firmaDl As String = ""
        ' iMans numbers the roles in the per-role exam section. It is raised once per entry of
        ' mansioniDitta, whether or not that role has any matching E records.
        Dim iMans As Integer = 0
        ' durataMed first sums the ages in whole years and is then divided into the average age.
        ' durataAz and durataMans follow the same sum-then-divide pattern for company and role
        ' seniority.
        Dim durataMed As Double = 0
        Dim durataAz As Double = 0
        Dim durataMans As Double = 0
        ' The sex counters are Double but only ever grow by 1, so CStr prints them as whole
        ' numbers such as "12".
        Dim durataMaschi As Double = 0
        Dim durataFem As Double = 0
        ' iAltro and iComp are reused as running totals for three tables in turn: symptoms, exam
        ' alterations and pathologies. Each table resets them to 0 before its rows are summed.
        Dim iAltro As Integer = 0
        Dim iComp As Integer = 0
        Dim nProtesiUd As Integer = 0
        Dim nConvenz As Integer = 0
        Dim nInfortuni As Integer = 0
        Dim nMalProf As Integer = 0
        Dim nGradLim As Integer = 0
        Dim nPrescriz As Integer = 0
        Dim nGiudIdone As Integer = 0
        Dim nSegnCompl As Integer = 0
        Dim nEsaIntegrEseg As Integer = 0
        Dim nPatolCompl As Integer = 0
        ' An Integer with no initializer starts at 0 in Visual Basic. The first E record therefore
        ' finds no entries and creates the first one.
        Dim nConvenzCond As Integer

        Dim iEta As Integer
        Dim elencoInfortuni, elencoAnamPatRem As List(Of Integer)
        Dim sEta, sSesso As String
        Dim differenzaValida As Boolean
        Dim actInfortuni As Record_Lav_Infortuni
        Dim codiceInfortunio As Integer
        Dim actAnamPatRem As Record_Lav_AnamPatRem
        Dim codiceAnamPatRem As Integer
        Dim bpatologiaPresente As Boolean
        Dim j1 As Integer
        Dim actPrestazione As Record_Prestazione
        Dim bTrovato As Boolean
        Dim i As Integer
        Dim testoApp As String
        Dim k1, kSint As Integer
        Dim actVis As Record_Lav_Visite
        Dim segnoClinico As String
        Dim actEsa As Record_Lav_Visite_Esami
        Dim app, app1, app2 As String
        Dim iLim, iPresc As Integer
        Dim actDittaMans As Record_Ditte_Mansioni
        Dim actPrest As Record_Prestazione
        Dim bTrovMans As Boolean
        Dim iSegno, iAp As Integer
        Dim actSopr As Record_Ditte_Sopralluoghi
        Dim codiceSopr As Integer

        Try

            ' firmaDl is a line of 50 dots used as a blank signature line.
            For kAst As Integer = 0 To 49
                firmaDl &= "."
            Next

            Dim timbro() As String
            ' The physician's stamp is fetched once, before any row is built, and is printed only
            ' at the very end. If this call throws, the chapter returns -1 without having added a
            ' single row.
            timbro = systemDB.GetTimbroMedico(actUser.CF)

            ' Called with -1, get_VociLinguaElenco is used as the number of limitation categories.
            ' Labels are later fetched with index iLim + 1, so that list is 1-based while qtaCateg
            ' is 0-based. ReDim gives nGradLim + 1 slots, of which only the first nGradLim are
            ' used.
            nGradLim = systemDB.get_VociLinguaElenco("CategorieLimitazioni", -1)
            ReDim qtaCateg(nGradLim)
            For jLim As Integer = 0 To nGradLim - 1
                qtaCateg(jLim) = 0
            Next

            ' Same scheme as the limitation categories: the count comes from the list, labels are
            ' fetched later with iPresc + 1, and only the first nPrescriz slots are used.
            nPrescriz = systemDB.get_VociLinguaElenco("CategoriePrescrizioni", -1)
            ReDim qtaPrescriz(nPrescriz)
            For jLim As Integer = 0 To nPrescriz - 1
                qtaPrescriz(jLim) = 0
            Next

            ' With no workers, the averages and sex counts stay 0 and no division happens. The
            ' pathology table also stays empty.
            If (lavoratoriDitta.Count > 0) Then

                ' per ogni lavoratore
                For Each codAnamLav In lavoratoriDitta

                    ' These are reset for each worker. sEta and sSesso are overwritten at once by
                    ' GetAttributo, and iEta is added to durataMed only when a valid date was
                    ' read.
                    sEta = ""
                    sSesso = "M"
                    iEta = 0

                    Dim ElencoCodiciMansioniLav As List(Of Integer)
                    Dim dataInizioMansCorrente, dataInizioMansorCodDitta, dataFineLavFuturo, dataFineMans As Date
                    Dim nMansioneCorrente As String
                    Dim trovatoCodDitta, trovatoCodDittaDopoMansCorr As Boolean
                    Dim durataAzZ, durataMansZ As Integer
                    ' Visual Basic keeps a local declared inside a loop body from one pass to the
                    ' next unless it is given a value. For that reason every per-worker variable
                    ' here is set explicitly before it is used.
                    durataAzZ = 0
                    durataMansZ = 0

                    ' calcolo l'età
                    sEta = archivioDB.GetAttributo("L_nascita", codAnamLav, CDate(defaultDate), CDate(defaultDate), "", 0)
                    ' A missing or unparsable birth date adds nothing to the age sum, but the
                    ' worker still counts in the divisor below.
                    If (sEta <> "") Then
                        ' The IsDate check keeps CDate from throwing on text that is not a date.
                        ' Such a throw would end the whole chapter with -1.
                        differenzaValida = IsDate(sEta)
                        If (differenzaValida) Then
                            ' DateDiff with DateInterval.Year counts year boundaries crossed, not
                            ' completed years, so one year is taken off when the birthday has not
                            ' yet come by dataFine. Both seniority figures below use DateDiff
                            ' alone.
                            iEta = DateDiff(DateInterval.Year, CDate(sEta), dataFine)
                            ' Example: a worker born on 15 June of year Y, with dataFine on 1
                            ' March of year Y+40. DateDiff gives 40, but the birthday in year Y+40
                            ' falls after dataFine, so the age becomes 39.
                            If (CDate(sEta).AddYears(iEta) > dataFine) Then iEta -= 1
                            durataMed += iEta
                        End If
                    End If

                    ' calcolo il sesso
                    sSesso = archivioDB.GetAttributo("L_sesso", codAnamLav, CDate(defaultDate), CDate(defaultDate), "", 0)
                    ' Anything other than "F", including an empty value, counts as male.
                    If (sSesso = "F") Then
                        durataFem += 1
                    Else
                        durataMaschi += 1
                    End If

                    ' determino l'esistenza di infortuni e malattie professionali
                    elencoInfortuni = New List(Of Integer)

                    ' Every GetElencoCodici call in this function passes the period bounds in the
                    ' same order, dataFine before dataInizio.
                    elencoInfortuni = archivioDB.GetElencoCodici("ElencoInfortuniLavoratore", codAnamLav, dataFine, dataInizio, "", False)

                    ' Every record counts as an injury. Those whose domanda is not the "@@@@@"
                    ' marker also count as a disease claim, so nMalProf never exceeds nInfortuni.
                    For Each codiceInfortunio In elencoInfortuni

                        actInfortuni = New Record_Lav_Infortuni
                        ' Injuries are counted across all workers together, not per worker. A
                        ' worker with three records adds 3 to nInfortuni.
                        nInfortuni += 1
                        actInfortuni = archivioDB.Table_LavInfortuni_Get(codiceInfortunio, True)

                        If (actInfortuni.domanda <> "@@@@@") Then
                            nMalProf += 1
                        End If

                    Next

                    'calcolo l'anzianita nella azienda
                    ElencoCodiciMansioniLav = New List(Of Integer)

                    ' defaultDate serves as the "not set" marker for both start dates. The end
                    ' dates start at dataFine, so a job without an end date is measured up to the
                    ' end of the period.
                    dataInizioMansCorrente = CDate(defaultDate)
                    dataInizioMansorCodDitta = CDate(defaultDate)
                    dataFineLavFuturo = dataFine
                    dataFineMans = dataFine

                    trovatoCodDitta = False
                    trovatoCodDittaDopoMansCorr = False
                    nMansioneCorrente = ""

                    ' Seniority depends on the order in which GetElencoCodici returns the job
                    ' records. The first record for codiceDitta fixes the current role, both start
                    ' dates and the end dates. Later records for other companies, up to the next
                    ' record for codiceDitta, keep moving dataInizioMansorCodDitta to their own
                    ' start. They also move dataInizioMansCorrente until one of them has a role
                    ' name different from the current one; from then on only the company start
                    ' moves.
                    ElencoCodiciMansioniLav = archivioDB.GetElencoCodici("ElencoMansioniLavoratore", codAnamLav, dataFine, dataInizio, "", False)
                    ' Trace with records returned as A (codiceDitta, role X, start S1), B (other
                    ' company, role X, start S2), C (other company, role Y, start S3), D
                    ' (codiceDitta). A sets both starts to S1. B moves both to S2. C has a
                    ' different role, so only the company start moves, to S3. D ends the scan,
                    ' leaving company start S3 and role start S2.
                    For Each codAnamMans In ElencoCodiciMansioniLav
                        Dim actAnamMans As New Record_Lav_AnamLav
                        actAnamMans = archivioDB.Table_LavAnamLav_Get(codAnamMans, False)

                        If (trovatoCodDitta = False) Then

                            If (actAnamMans.codDitta = codiceDitta) Then

                                trovatoCodDitta = True
                                nMansioneCorrente = actAnamMans.mansione
                                ' When the first matching record has no start date, both starts
                                ' stay at defaultDate. Later records for other companies can still
                                ' fill them in.
                                If (actAnamMans.inizio <> CDate(defaultDate)) Then
                                    dataInizioMansorCodDitta = actAnamMans.inizio
                                    dataInizioMansCorrente = actAnamMans.inizio
                                End If

                                ' End dates come only from the first matching record. They can
                                ' bring the end earlier than dataFine, never later.
                                If (actAnamMans.fine <> CDate(defaultDate)) Then
                                    If (actAnamMans.fine < dataFineLavFuturo) Then
                                        dataFineLavFuturo = actAnamMans.fine
                                    End If
                                    If (actAnamMans.fine < dataFineMans) Then
                                        dataFineMans = actAnamMans.fine
                                    End If
                                End If

                            End If

                        Else

                            ' calcola la minima dataInizio
                            If (actAnamMans.codDitta = codiceDitta) Then
                                ' A second record for codiceDitta stops the scan. Records after it
                                ' never change this worker's dates.
                                Exit For
                            Else

                                ' The role names are compared case-sensitively. Once the flag is
                                ' set it stays True for the rest of this worker's records, so the
                                ' role start can no longer move.
                                If actAnamMans.mansione <> nMansioneCorrente Then
                                    trovatoCodDittaDopoMansCorr = True
                                End If

                                If (actAnamMans.inizio <> CDate(defaultDate)) Then
                                    dataInizioMansorCodDitta = actAnamMans.inizio
                                    If trovatoCodDittaDopoMansCorr = False Then
                                        dataInizioMansCorrente = actAnamMans.inizio
                                    End If
                                End If
                            End If

                        End If

                    Next

                    ' A worker with no start date contributes 0 years here but still counts in the
                    ' divisor below.
                    If (dataInizioMansorCodDitta <> CDate(defaultDate)) Then
                        ' DateDiff counts calendar-year boundaries. A start in late December and
                        ' an end in early January of the next year already counts as 1 year.
                        durataAzZ = DateDiff(DateInterval.Year, dataInizioMansorCodDitta, dataFineLavFuturo)
                    End If

                    If (dataInizioMansCorrente <> CDate(defaultDate)) Then
                        durataMansZ = DateDiff(DateInterval.Year, dataInizioMansCorrente, dataFineMans)
                    End If

                    ' The per-worker years are summed here and turned into averages after the
                    ' worker loop. A worker contributes 0 for any start date that was never found.
                    durataAz += durataAzZ
                    durataMans += durataMansZ

                    'Patologie in atto

                    elencoAnamPatRem = New List(Of Integer)
                    ' The filter argument "InAtto" is passed through as given. Its records feed
                    ' the pathology table that is printed near the end.
                    elencoAnamPatRem = archivioDB.GetElencoCodici("ElencoAnamPatRemLavoratore", codAnamLav, dataFine, dataInizio, "InAtto", False)

                    For Each codiceAnamPatRem In elencoAnamPatRem

                        actAnamPatRem = New Record_Lav_AnamPatRem
                        bpatologiaPresente = False

                        actAnamPatRem = archivioDB.Table_LavAnamPatRem_Get(codiceAnamPatRem, True)

                        ' Pathologies are merged by case-insensitive name, and the label kept is
                        ' the spelling first seen. Only records marked compatible "S" raise field
                        ' 2.
                        If (nPatolCompl > 0) Then

                            For j1 = 0 To nPatolCompl - 1

                                ' A new entry is added only when no existing name matches
                                ' case-insensitively, so the names stay unique. The loop therefore
                                ' finds at most one match even without Exit For.
                                If (actAnamPatRem.patologia.ToLower = elencoPatolCompl(0, j1).ToLower) Then
                                    elencoPatolCompl(1, j1) = CInt(elencoPatolCompl(1, j1)) + 1
                                    If (actAnamPatRem.compatibile = "S") Then
                                        elencoPatolCompl(2, j1) = CInt(elencoPatolCompl(2, j1)) + 1
                                    End If
                                    bpatologiaPresente = True
                                End If

                            Next

                        End If

                        If (bpatologiaPresente = False) Then
                            ' The table is shared across all workers, so it counts pathology
                            ' records company-wide. It does not count distinct workers.
                            nPatolCompl += 1
                            ' ReDim Preserve can resize only the last dimension, which is why
                            ' these tables are laid out as (field, entry) and grow one entry at a
                            ' time. Field 0 is the name as first seen, 1 the count, and 2 how many
                            ' were marked compatible. Counts are kept as strings and converted
                            ' with CInt on every update.
                            ReDim Preserve elencoPatolCompl(2, nPatolCompl - 1)
                            elencoPatolCompl(0, nPatolCompl - 1) = actAnamPatRem.patologia
                            elencoPatolCompl(1, nPatolCompl - 1) = "1"
                            If (actAnamPatRem.compatibile = "S") Then
                                elencoPatolCompl(2, nPatolCompl - 1) = "1"
                            Else
                                elencoPatolCompl(2, nPatolCompl - 1) = "0"
                            End If
                        End If

                    Next

                Next

                ' These averages are taken over every worker in lavoratoriDitta, including those
                ' without a birth or start date.
                durataMed = durataMed / lavoratoriDitta.Count
                durataAz = durataAz / lavoratoriDitta.Count
                durataMans = durataMans / lavoratoriDitta.Count

            End If

            ' stampa tabella 5

            actDettaglio.Reset(True)
            ' Every section from here to the end appends rows in the order they will print. The
            ' statistics gathered above are only read from this point on.
            actDettaglio.gruppo = numGruppo
            ' Every row takes the next numRiga and the caller's numGruppo. numRiga is ByRef, so
            ' the caller continues numbering after this chapter. A row with only these fields set
            ' prints as a blank spacer.
            numRiga += 1
            actDettaglio.riga = numRiga
            ' Labels are fetched by numeric id from get_VociLingua, with the Italian text passed
            ' alongside. Cells are cut with Left to 100 or 135 characters, and wrapped body lines
            ' to 145.
            actDettaglio.ore(29) = Left(systemDB.get_VociLingua(4433, "DATI BIOSTATISTICI"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4436, "Età media"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' Format "Standard" prints two decimals with the current culture's separators, so an
            ' average of 37.5 years appears as 37.50.
            testo = systemDB.get_VociLingua(4437, "L'età media dei lavoratori che hanno eseguito gli accertamenti sanitari è pari ad anni") & " " & Format(durataMed, "Standard")
            ' The loop ends only once DividiRighe has left testo empty. Each pass prints testo1 as
            ' one row in column 1, cut to 145 characters.
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4438, "Distribuzione per sesso"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' The sentence closes with a colon because the male and female count rows follow
            ' directly beneath it.
            testo = systemDB.get_VociLingua(4439, "I lavoratori che hanno eseguito gli accertamenti sanitari per quanto riguarda il sesso risultano") & " " & systemDB.get_VociLingua(4440, "così distribuiti") & ":"
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' In these count rows ore(11) holds the label and ore(5) holds the number.
            actDettaglio.ore(11) = Left(systemDB.get_VociLingua(4441, "Maschi"), 100)
            actDettaglio.ore(5) = Left(CStr(durataMaschi), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(11) = Left(systemDB.get_VociLingua(4442, "Femmine"), 100)
            actDettaglio.ore(5) = Left(CStr(durataFem), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4448, "Anzianità lavorativa aziendale"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' The average is taken over every worker in lavoratoriDitta and is printed with two
            ' decimals. Both seniority figures count year boundaries, as computed in the worker
            ' loop.
            testo = systemDB.get_VociLingua(4449, "L'anzianità lavorativa aziendale media dei lavoratori che hanno eseguito gli accertamenti sanitari") & " " & _
                    systemDB.get_VociLingua(4450, "periodici è risultata pari ad anni") & " " & Format(durataAz, "Standard")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4451, "Anzianità lavorativa nella mansione"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' Role seniority uses the role start date worked out in the worker loop. That start
            ' can be later than the company start when the worker changed roles.
            testo = systemDB.get_VociLingua(4452, "L'anzianità lavorativa della mansione, intesa dall'inizio del lavoro attuale, è risultata pari ad") & " " & _
                    systemDB.get_VociLingua(4453, "anni") & " " & Format(durataMans, "Standard")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4458, "Infortuni, MP, Invalidità"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            testo = systemDB.get_VociLingua(4463, "Tra i lavoratori sottoposti a visita nel periodo indicato")
            ' The negation is inserted only when there were no injuries, so this sentence is
            ' driven by the injury count. The count row below reuses heading label 4458.
            If (nInfortuni = 0) Then
                testo &= " " & systemDB.get_VociLingua(4445, "non")
            End If
            testo &= " " & systemDB.get_VociLingua(4464, "risulta l'esistenza di soggetti invalidi per motivi professionali")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop
            ' The count row is added only when there is something to count. A zero injury total
            ' therefore yields only the negated sentence.
            If nInfortuni > 0 Then
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(11) = Left(systemDB.get_VociLingua(4458, "Infortuni, MP, Invalidità"), 100)
                actDettaglio.ore(5) = Left(CStr(nInfortuni), 100)
                actStampa.elencoRighe.Add(actDettaglio)
            End If

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            ' The sentence is assembled from three language entries. "non" is inserted between
            ' them only when no disease claim was counted.
            testo = systemDB.get_VociLingua(4465, "Per i lavoratori visitati")
            ' Same pattern for disease claims, driven by nMalProf.
            If nMalProf = 0 Then
                testo &= " " & systemDB.get_VociLingua(4445, "non")
            End If
            testo &= " " & systemDB.get_VociLingua(4466, "risultano domande in corso per il riconoscimento di malattie professionali presentate all'istituto")
            testo &= " " & systemDB.get_VociLingua(4467, "assicuratore")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop
            ' The count row appears under the same rule as the injury row: only when nMalProf is
            ' above 0.
            If (nMalProf > 0) Then
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(11) = Left(systemDB.get_VociLingua(4506, "Domande"), 100)
                actDettaglio.ore(5) = Left(CStr(nMalProf), 100)
                actStampa.elencoRighe.Add(actDettaglio)
            End If

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            ' calcolo statistiche ved. giudizi
            For Each actPrestazione In elencoPrestazioni

                ' bTrovato is reset for each record. The VI branch resets it again for each
                ' symptom and each exam, because one visit can create several entries.
                bTrovato = False

                Select Case actPrestazione.classePrestazione

                    Case "E"
                        nConvenz += 1
                        ' Fields of elencoConvenzCond are 0 tipo, 1 executed, 2 in norm, 3
                        ' altered, 4 altered and compatible. Fields 2 and 3 always add up to field
                        ' 1, and field 4 never exceeds field 3.
                        If (nConvenzCond > 0) Then
                            For i = 0 To nConvenzCond - 1
                                ' The tipo is matched exactly, case-sensitively, unlike symptoms
                                ' and pathologies. Entries keep the order in which each tipo first
                                ' appeared.
                                If elencoConvenzCond(0, i) = actPrestazione.tipo Then
                                    elencoConvenzCond(1, i) = (CInt(elencoConvenzCond(1, i)) + 1).ToString
                                    If actPrestazione.nellaNorma = "S" Then
                                        elencoConvenzCond(2, i) = (CInt(elencoConvenzCond(2, i)) + 1).ToString
                                    Else
                                        elencoConvenzCond(3, i) = (CInt(elencoConvenzCond(3, i)) + 1).ToString
                                        If actPrestazione.compatibile = "S" Then
                                            elencoConvenzCond(4, i) = (CInt(elencoConvenzCond(4, i)) + 1).ToString
                                        End If
                                    End If
                                    bTrovato = True
                                    Exit For
                                End If
                            Next
                        End If

                        ' A tipo seen for the first time opens a new entry with its first result
                        ' already counted.
                        If bTrovato = False Then
                            nConvenzCond += 1
                            ReDim Preserve elencoConvenzCond(4, nConvenzCond - 1)
                            elencoConvenzCond(0, nConvenzCond - 1) = actPrestazione.tipo
                            elencoConvenzCond(1, nConvenzCond - 1) = "1"
                            If actPrestazione.nellaNorma = "S" Then
                                elencoConvenzCond(2, nConvenzCond - 1) = "1"
                                elencoConvenzCond(3, nConvenzCond - 1) = "0"
                                elencoConvenzCond(4, nConvenzCond - 1) = "0"
                            Else
                                elencoConvenzCond(2, nConvenzCond - 1) = "0"
                                elencoConvenzCond(3, nConvenzCond - 1) = "1"
                                If actPrestazione.compatibile = "S" Then
                                    elencoConvenzCond(4, nConvenzCond - 1) = "1"
                                Else
                                    elencoConvenzCond(4, nConvenzCond - 1) = "0"
                                End If
                            End If
                        End If

                    ' nProtesiUd counts every G record and is the denominator for the judgement,
                    ' limitation and prescription percentages.
                    Case "G"

                        testoApp = ""
                        nProtesiUd += 1

                        If (nGiudIdone > 0) Then
                            For i = 0 To nGiudIdone - 1
                                ' Judgements are keyed by the exact mansGiudizio text. The printed
                                ' table keeps them in first-appearance order.
                                If elencoGiudIdone(0, i) = actPrestazione.mansGiudizio Then
                                    elencoGiudIdone(1, i) = (CInt(elencoGiudIdone(1, i)) + 1).ToString
                                    bTrovato = True
                                    Exit For
                                End If
                            Next
                        End If

                        If bTrovato = False Then
                            nGiudIdone += 1
                            ReDim Preserve elencoGiudIdone(1, nGiudIdone - 1)
                            elencoGiudIdone(0, nGiudIdone - 1) = actPrestazione.mansGiudizio
                            elencoGiudIdone(1, nGiudIdone - 1) = "1"
                        End If

                        ' mansLimitazioniCategorie and mansPrescrizioniCategorie are read by
                        ' category index, so each must hold at least nGradLim and nPrescriz
                        ' entries respectively. "S" marks a category as present.
                        For j = 0 To nGradLim - 1
                            If (actPrestazione.mansLimitazioniCategorie(j) = "S") Then
                                qtaCateg(j) += 1
                            End If
                        Next

                        ' If either category array on a G record is shorter than its count, the
                        ' read throws. The chapter then returns -1, and the rows already appended
                        ' stay in actStampa.
                        For j = 0 To nPrescriz - 1
                            If (actPrestazione.mansPrescrizioniCategorie(j) = "S") Then
                                qtaPrescriz(j) += 1
                            End If
                        Next

                    Case "VI"

                        actVis = New Record_Lav_Visite
                        ' The visit is loaded by the record's codicePrestazione. Its symptom slots
                        ' and its exams are read from the loaded record, not from actPrestazione.
                        actVis = archivioDB.Table_LavVisite_Get(actPrestazione.codicePrestazione, True)

                        ' A visit holds ten symptom slots, indexes 0 to 9; "@@@@@" marks an empty
                        ' one, and sintomo_comp is read at the same index. Matching is
                        ' case-insensitive, and one visit can add up to ten counts.
                        For kSint = 0 To 9
                            If actVis.sintomo(kSint) <> "@@@@@" Then
                                segnoClinico = ""
                                segnoClinico = actVis.sintomo(kSint)
                                bTrovato = False
                                If (nSegnCompl > 0) Then
                                    For k1 = 0 To nSegnCompl - 1
                                        ' Names are compared after ToLower on both sides. Entries
                                        ' are created only when nothing matched, so each name has
                                        ' at most one entry and a full scan without Exit For still
                                        ' adds only once.
                                        If (elencoSegniClin(0, k1).ToLower = segnoClinico.ToLower) Then
                                            elencoSegniClin(1, k1) = (CInt(elencoSegniClin(1, k1)) + 1).ToString
                                            If (actVis.sintomo_comp(kSint) = "S") Then
                                                elencoSegniClin(2, k1) = (CInt(elencoSegniClin(2, k1)) + 1).ToString
                                            End If
                                            bTrovato = True
                                        End If
                                    Next
                                End If

                                If (bTrovato = False) Then
                                    nSegnCompl += 1
                                    ReDim Preserve elencoSegniClin(2, nSegnCompl - 1)
                                    elencoSegniClin(0, nSegnCompl - 1) = segnoClinico
                                    elencoSegniClin(1, nSegnCompl - 1) = "1"
                                    If (actVis.sintomo_comp(kSint) = "S") Then
                                        elencoSegniClin(2, nSegnCompl - 1) = "1"
                                    Else
                                        elencoSegniClin(2, nSegnCompl - 1) = "0"
                                    End If
                                End If
                            End If
                        Next

                        For Each actEsa In actVis.elencoEsami
                            ' Only exams with stato 2 are counted, keyed by name. Questionnaires
                            ' get a suffix, so a questionnaire and an exam with the same name stay
                            ' separate rows. This match is case-sensitive, unlike the symptom
                            ' match.
                            If actEsa.stato = StatoEsame.Alterato Then
                                testoApp = ""
                                testoApp = actEsa.nome
                                If (actEsa.tipo = "Q") Then
                                    ' The questionnaire suffix becomes part of the key. Its label
                                    ' comes from language id 9999, which is shared by several
                                    ' labels in this function.
                                    testoApp &= " (" & systemDB.get_VociLingua(9999, "questionario") & ")"
                                End If
                                bTrovato = False
                                If (nEsaIntegrEseg > 0) Then
                                    For i = 0 To nEsaIntegrEseg - 1
                                        ' Each new key is created only when no match exists, so
                                        ' the keys are unique. Scanning on without Exit For cannot
                                        ' double-count.
                                        If (elencoEsamiIntegr(0, i) = testoApp) Then
                                            elencoEsamiIntegr(1, i) = (CInt(elencoEsamiIntegr(1, i)) + 1).ToString
                                            If (actEsa.statoComp = "S") Then
                                                elencoEsamiIntegr(2, i) = (CInt(elencoEsamiIntegr(2, i)) + 1).ToString
                                            End If
                                            bTrovato = True
                                        End If
                                    Next
                                End If

                                If (bTrovato = False) Then
                                    nEsaIntegrEseg += 1
                                    ReDim Preserve elencoEsamiIntegr(2, nEsaIntegrEseg - 1)
                                    elencoEsamiIntegr(0, nEsaIntegrEseg - 1) = testoApp
                                    elencoEsamiIntegr(1, nEsaIntegrEseg - 1) = "1"
                                    If (actEsa.statoComp = "S") Then
                                        elencoEsamiIntegr(2, nEsaIntegrEseg - 1) = "1"
                                    Else
                                        elencoEsamiIntegr(2, nEsaIntegrEseg - 1) = "0"
                                    End If
                                End If
                            End If
                        Next

                End Select

            Next

            ' vado a mettere questi alla fine
            For i = 0 To nEsaIntegrEseg - 2
                ' This moves the first entry named with the localized "Altro" label to the last
                ' slot by swapping it with whatever was last. With A, Altro, B, C the order
                ' becomes A, C, B, Altro. The loop stops one entry short of the end because an
                ' "Altro" already in last place needs no move. With fewer than two entries the
                ' loop does not run at all.
                If elencoEsamiIntegr(0, i) = systemDB.get_VociLingua(3193, "Altro") Then
                    app = elencoEsamiIntegr(0, i)
                    app1 = elencoEsamiIntegr(1, i)
                    app2 = elencoEsamiIntegr(2, i)
                    elencoEsamiIntegr(0, i) = elencoEsamiIntegr(0, nEsaIntegrEseg - 1)
                    elencoEsamiIntegr(1, i) = elencoEsamiIntegr(1, nEsaIntegrEseg - 1)
                    elencoEsamiIntegr(2, i) = elencoEsamiIntegr(2, nEsaIntegrEseg - 1)
                    elencoEsamiIntegr(0, nEsaIntegrEseg - 1) = app
                    elencoEsamiIntegr(1, nEsaIntegrEseg - 1) = app1
                    elencoEsamiIntegr(2, nEsaIntegrEseg - 1) = app2
                    Exit For
                End If
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' Tables of results start here, each built from the counts gathered in the pass over
            ' elencoPrestazioni.
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4459, "RISULTATI DELLE VISITE MEDICHE"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            testo = systemDB.get_VociLingua(4460, "I dati relativi ai Giudizi di Idoneità risultati dal complesso degli accertamenti effettuati vengono") & " " & _
                    systemDB.get_VociLingua(4461, "riportati di seguito")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' Header rows place their titles in ore(2), 16 and 17, while the data rows below use
            ' 4, 20 and 21.
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(4470, "Giudizi di idoneità"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4472, "Num"), 100)
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(4473, "Pari al"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' idoneità
            For i = 0 To nGiudIdone - 1
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(4) = Left(elencoGiudIdone(0, i), 100)
                actDettaglio.ore(20) = Left(elencoGiudIdone(1, i), 100)
                ' Share of all G records with this judgement: 3 of 12 gives 25.00 %. The
                ' "Standard" format prints two decimals with group separators. Each entry was
                ' created by a G record, so nProtesiUd is at least 1 here.
                testo = Format(CDbl(elencoGiudIdone(1, i)) / nProtesiUd * 100, "Standard") & " %"
                actDettaglio.ore(21) = Left(testo, 100)
                actStampa.elencoRighe.Add(actDettaglio)
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The limitation and prescription headers use language id 9999 with their own Italian
            ' text, as the questionnaire suffix and the compatibility header do.
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(9999, "Limitazioni"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4472, "Num"), 100)
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(4473, "Pari al"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            For iLim = 0 To nGradLim - 1
                ' Categories with a zero count print no row. A company with no G records therefore
                ' shows only the header and a blank spacer.
                If (qtaCateg(iLim) > 0) Then

                    actDettaglio.Reset(True)
                    actDettaglio.gruppo = numGruppo
                    numRiga += 1
                    actDettaglio.riga = numRiga
                    actDettaglio.ore(4) = Left(systemDB.get_VociLinguaElenco("CategorieLimitazioni", iLim + 1), 100)
                    actDettaglio.ore(20) = Left(qtaCateg(iLim).ToString, 100)
                    ' qtaCateg only grows in the G branch, where nProtesiUd is also incremented,
                    ' so a row printed here always has nProtesiUd of at least 1. One judgement can
                    ' carry several categories, so these percentages can add up to more than 100.
                    testo = Format((qtaCateg(iLim) / nProtesiUd * 100), "Standard") & " %"
                    actDettaglio.ore(21) = Left(testo, 100)
                    actStampa.elencoRighe.Add(actDettaglio)

                End If
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(9999, "Prescrizioni"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4472, "Num"), 100)
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(4473, "Pari al"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' Prescription categories are walked in list order, and each is labelled with index
            ' iPresc + 1 in the 1-based language list.
            For iPresc = 0 To nPrescriz - 1
                If (qtaPrescriz(iPresc) > 0) Then

                    actDettaglio.Reset(True)
                    actDettaglio.gruppo = numGruppo
                    numRiga += 1
                    actDettaglio.riga = numRiga
                    actDettaglio.ore(4) = Left(systemDB.get_VociLinguaElenco("CategoriePrescrizioni", iPresc + 1), 100)
                    actDettaglio.ore(20) = Left(qtaPrescriz(iPresc).ToString, 100)
                    ' As with limitations, a printed row implies at least one G record, and one
                    ' judgement can count under several prescriptions.
                    testo = Format((qtaPrescriz(iPresc) / nProtesiUd * 100), "Standard") & " %"
                    actDettaglio.ore(21) = Left(testo, 100)
                    actStampa.elencoRighe.Add(actDettaglio)

                End If
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)


            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The compatibility heading is split across two rows, "Compatibili con i" here and
            ' "rischi professionali" in ore(17) of the next row.
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(4589, "Segni clinici/disturbi"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4472, "Num"), 100)
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(9999, "Compatibili con i"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(9999, "rischi professionali"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            testo = systemDB.get_VociLingua(4468, "Nel corso degli accertamenti sanitari")
            testo &= " " & systemDB.get_VociLingua(4590, "sono state riscontrate le seguenti sintomatologie")
            testo &= ":"
            Do Until testo = ""
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            iAltro = 0
            iComp = 0

            ' Symptoms print in first-seen spelling and first-appearance order. Column 20 holds
            ' the occurrence count and column 21 how many were marked compatible.
            For iSegno = 0 To nSegnCompl - 1
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(4) = Left(elencoSegniClin(0, iSegno), 100)
                actDettaglio.ore(20) = Left(elencoSegniClin(1, iSegno), 100)
                actDettaglio.ore(21) = Left(elencoSegniClin(2, iSegno), 100)
                actStampa.elencoRighe.Add(actDettaglio)
                ' Totals count occurrences, not workers or visits, since one visit can add several
                ' symptoms. Column 21 holds the compatible count, not a percentage.
                iAltro += CInt(elencoSegniClin(1, iSegno))
                iComp += CInt(elencoSegniClin(2, iSegno))
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The total row sums each column of the table above, so its first figure equals the
            ' number of non-empty symptom slots across all VI visits.
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(4507, "Totale"), 100)
            actDettaglio.ore(20) = Left(CStr(iAltro), 100)
            actDettaglio.ore(21) = Left(CStr(iComp), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            ' This table lists exam alterations taken from the VI visits. The next table uses the
            ' E records instead.
            testo = systemDB.get_VociLingua(4468, "Nel corso degli accertamenti sanitari")
            testo &= " " & systemDB.get_VociLingua(4554, "sono state riscontrate le seguenti alterazioni per apparato")
            testo &= ":"
            Do Until testo = ""
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            iAltro = 0
            iComp = 0

            ' Rows keep first-appearance order, except that an "Altro" entry has been moved to the
            ' end. Totals count altered exams, with questionnaires included as separate keys.
            For iAp = 0 To nEsaIntegrEseg - 1
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(4) = Left(elencoEsamiIntegr(0, iAp), 100)
                actDettaglio.ore(20) = Left(elencoEsamiIntegr(1, iAp), 100)
                actDettaglio.ore(21) = Left(elencoEsamiIntegr(2, iAp), 100)
                actStampa.elencoRighe.Add(actDettaglio)
                iAltro += CInt(elencoEsamiIntegr(1, iAp))
                iComp += CInt(elencoEsamiIntegr(2, iAp))
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(4507, "Totale"), 100)
            actDettaglio.ore(20) = Left(CStr(iAltro), 100)
            actDettaglio.ore(21) = Left(CStr(iComp), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)



            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' This table is built from the E records gathered into elencoConvenzCond. It is
            ' printed before the per-role loop, which empties that table.
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4474, "RISULTATI DEGLI ESAMI INTEGRATIVI"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            testo = systemDB.get_VociLingua(4475, "I dati relativi ai risultati degli esami integrativi effettuati vengono illustrati nella seguente") & " " & _
                    systemDB.get_VociLingua(4476, "tabella")
            Do Until (testo = "")
                DividiRighe(testo, testo1, 145)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(1) = Left(testo1, 145)
                actStampa.elencoRighe.Add(actDettaglio)
            Loop

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The company-wide header uses columns 6, 15, 16 and 17, while its data rows below and
            ' the per-role header use 10, 19, 20 and 21.
            actDettaglio.ore(6) = Left(systemDB.get_VociLingua(4508, "Tipo esame"), 100)
            actDettaglio.ore(15) = Left(systemDB.get_VociLingua(4509, "Eseguiti"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4510, "Nella norma"), 100)
            ' The bracket opened in this header is closed on the next row. It marks the
            ' altered-and-compatible count that each data row shows in brackets.
            testo = systemDB.get_VociLingua(4511, "Alterati") & "  [" & systemDB.get_VociLingua(9999, "Compatibili con i")
            actDettaglio.ore(17) = Left(testo, 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            testo = systemDB.get_VociLingua(9999, "rischi professionali") & "]"
            actDettaglio.ore(17) = Left(testo, 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' This table covers all E records regardless of role.
            For i = 0 To nConvenzCond - 1
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                ' Exam types print in the order their first E record appeared in
                ' elencoPrestazioni.
                actDettaglio.ore(10) = Left(elencoConvenzCond(0, i), 100)
                actDettaglio.ore(19) = Left(elencoConvenzCond(1, i), 100)
                ' Percentages are taken against the number executed, which is at least 1 for every
                ' entry. With 8 executed and 6 in norm, and one altered result marked compatible,
                ' the columns read 8, "6 (75.00%)" and "2 (25.00%)  [1]". The bracket counts only
                ' altered results.
                testo = Format(CDbl(elencoConvenzCond(2, i)) / CDbl(elencoConvenzCond(1, i)) * 100, "Standard")
                testo = " (" & testo & "%)"
                actDettaglio.ore(20) = Left(elencoConvenzCond(2, i) & testo, 100)
                ' The altered percentage uses the same denominator, so the two percentages on a
                ' row add up to 100 apart from rounding.
                testo = Format(CDbl(elencoConvenzCond(3, i)) / CDbl(elencoConvenzCond(1, i)) * 100, "Standard")
                testo = elencoConvenzCond(3, i) & " (" & testo & "%)  [" & elencoConvenzCond(4, i) & "]"
                actDettaglio.ore(21) = Left(testo, 100)
                actStampa.elencoRighe.Add(actDettaglio)
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4595, "RISULTATI DEGLI ESAMI INTEGRATIVI PER MANSIONE"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            ' stampa tabella 8
            For Each codMans In mansioniDitta
                ' Reusing elencoConvenzCond discards the company-wide exam table, so that table
                ' must be printed before this loop. Each role starts from empty and is rebuilt by
                ' scanning the whole elencoPrestazioni list again.
                nConvenz = 0
                nConvenzCond = 0
                ' An array set to Nothing can still take ReDim Preserve, which creates it anew.
                ' The first matching record for this role therefore rebuilds the table from empty.
                elencoConvenzCond = Nothing
                iMans += 1
                ' The role record is loaded by its code so that its name can be printed and
                ' compared with each E record's mansione.
                actDittaMans = archivioDB.Table_DitteMansioni_Get(codMans, False)
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                ' Roles are numbered from 1 in the order of mansioniDitta.
                testo = systemDB.get_VociLingua(4583, "Mansione") & ": " & iMans
                ' The role heading cells are cut to 135 characters, not 100, so longer role names
                ' fit.
                actDettaglio.ore(6) = Left(testo, 135)
                actDettaglio.ore(24) = Left(actDittaMans.mansione, 135)

                actStampa.elencoRighe.Add(actDettaglio)

                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(10) = Left(systemDB.get_VociLingua(4508, "Tipo esame"), 100)
                actDettaglio.ore(19) = Left(systemDB.get_VociLingua(4509, "Eseguiti"), 100)
                actDettaglio.ore(20) = Left(systemDB.get_VociLingua(4510, "Nella norma"), 100)
                testo = systemDB.get_VociLingua(4511, "Alterati") & "  [" & systemDB.get_VociLingua(9999, "Compatibili con i")
                actDettaglio.ore(21) = Left(testo, 100)
                actStampa.elencoRighe.Add(actDettaglio)

                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                testo = systemDB.get_VociLingua(9999, "rischi professionali") & "]"
                actDettaglio.ore(21) = Left(testo, 100)
                actStampa.elencoRighe.Add(actDettaglio)

                ' calcolo statistiche ved. giudizi
                For Each actPrest In elencoPrestazioni
                    ' bTrovMans plays the part of bTrovato for the per-role pass and is reset for
                    ' each record.
                    bTrovMans = False
                    ' Exams are tied to a role by comparing the role name, not its code, so roles
                    ' sharing a name show the same figures. A role with no matching E records
                    ' prints only its headers and a blank row.
                    If actPrest.classePrestazione = "E" And actPrest.mansione = actDittaMans.mansione Then
                        nConvenz += 1
                        If (nConvenzCond > 0) Then
                            For i = 0 To nConvenzCond - 1
                                If elencoConvenzCond(0, i) = actPrest.tipo Then
                                    elencoConvenzCond(1, i) = (CInt(elencoConvenzCond(1, i)) + 1).ToString
                                    If actPrest.nellaNorma = "S" Then
                                        elencoConvenzCond(2, i) = (CInt(elencoConvenzCond(2, i)) + 1).ToString
                                    Else
                                        elencoConvenzCond(3, i) = (CInt(elencoConvenzCond(3, i)) + 1).ToString
                                        If (actPrest.compatibile = "S") Then
                                            elencoConvenzCond(4, i) = (CInt(elencoConvenzCond(4, i)) + 1).ToString
                                        End If
                                    End If
                                    bTrovMans = True
                                    Exit For
                                End If
                            Next
                        End If

                        ' New entries start exactly as in the company-wide pass, with the first
                        ' result already counted in the executed column and in either the in-norm
                        ' or the altered column.
                        If bTrovMans = False Then
                            nConvenzCond += 1
                            ReDim Preserve elencoConvenzCond(4, nConvenzCond - 1)
                            elencoConvenzCond(0, nConvenzCond - 1) = actPrest.tipo
                            elencoConvenzCond(1, nConvenzCond - 1) = "1"
                            If actPrest.nellaNorma = "S" Then
                                elencoConvenzCond(2, nConvenzCond - 1) = "1"
                                elencoConvenzCond(3, nConvenzCond - 1) = "0"
                                elencoConvenzCond(4, nConvenzCond - 1) = "0"
                            Else
                                elencoConvenzCond(2, nConvenzCond - 1) = "0"
                                elencoConvenzCond(3, nConvenzCond - 1) = "1"
                                If (actPrest.compatibile = "S") Then
                                    elencoConvenzCond(4, nConvenzCond - 1) = "1"
                                Else
                                    elencoConvenzCond(4, nConvenzCond - 1) = "0"
                                End If
                            End If
                        End If
                    End If
                Next

                ' Rows use the same layout and percentage formula as the company-wide table, so
                ' with 4 executed and 3 in norm the columns read 4, "3 (75.00%)" and "1 (25.00%)
                ' [n]".
                For i = 0 To nConvenzCond - 1
                    actDettaglio.Reset(True)
                    actDettaglio.gruppo = numGruppo
                    numRiga += 1
                    actDettaglio.riga = numRiga
                    actDettaglio.ore(10) = Left(elencoConvenzCond(0, i), 100)
                    actDettaglio.ore(19) = Left(elencoConvenzCond(1, i), 100)
                    testo = Format(CDbl(elencoConvenzCond(2, i)) / CDbl(elencoConvenzCond(1, i)) * 100, "Standard")
                    testo = " (" & testo & "%)"
                    actDettaglio.ore(20) = Left(elencoConvenzCond(2, i) & testo, 100)
                    testo = Format(CDbl(elencoConvenzCond(3, i)) / CDbl(elencoConvenzCond(1, i)) * 100, "Standard")
                    testo = elencoConvenzCond(3, i) & " (" & testo & "%)  [" & elencoConvenzCond(4, i) & "]"
                    actDettaglio.ore(21) = Left(testo, 100)
                    actStampa.elencoRighe.Add(actDettaglio)
                Next

                ' A blank spacer closes each role's block, so roles with no E records still print
                ' their headers followed by this spacer.
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actStampa.elencoRighe.Add(actDettaglio)

            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The pathology table was filled during the worker loop. When lavoratoriDitta is
            ' empty, only its headers and a total row of 0 and 0 appear.
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4596, "PATOLOGIE IN ATTO"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(4593, "Patologie"), 100)
            actDettaglio.ore(16) = Left(systemDB.get_VociLingua(4472, "Num"), 100)
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(9999, "Compatibili con i"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(17) = Left(systemDB.get_VociLingua(9999, "rischi professionali"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            iAltro = 0
            iComp = 0

            ' Same layout as the symptom table: the count, then how many were compatible, with
            ' totals summed across all pathologies.
            For iSegno = 0 To nPatolCompl - 1
                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(4) = Left(elencoPatolCompl(0, iSegno), 100)
                actDettaglio.ore(20) = Left(elencoPatolCompl(1, iSegno), 100)
                actDettaglio.ore(21) = Left(elencoPatolCompl(2, iSegno), 100)
                actStampa.elencoRighe.Add(actDettaglio)
                iAltro += CInt(elencoPatolCompl(1, iSegno))
                iComp += CInt(elencoPatolCompl(2, iSegno))
            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(4507, "Totale"), 100)
            actDettaglio.ore(20) = Left(CStr(iAltro), 100)
            actDettaglio.ore(21) = Left(CStr(iComp), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)


            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(0) = Left(systemDB.get_VociLingua(4597, "SOPRALLUOGHI EFFETTUATI"), 100)
            actStampa.elencoRighe.Add(actDettaglio)

            ' Sopralluoghi are listed for codiceDitta alone, not per worker, and use the same
            ' period bounds as the other lookups.
            elencoSopralluoghi = archivioDB.GetElencoCodici("ElencoSopralluoghiDitta", codiceDitta, dataFine, dataInizio, "", False)

            For Each codiceSopr In elencoSopralluoghi
                actSopr = New Record_Ditte_Sopralluoghi
                actSopr = archivioDB.Table_DitteSopralluoghi_Get(codiceSopr, False)
                ' ToShortDateString formats the date with the current culture.
                testo = systemDB.get_VociLingua(4604, "Data sopralluogo") & ": " & actSopr.dataVisita.ToShortDateString

                actDettaglio.Reset(True)
                actDettaglio.gruppo = numGruppo
                numRiga += 1
                actDettaglio.riga = numRiga
                actDettaglio.ore(2) = Left(testo, 100)
                actStampa.elencoRighe.Add(actDettaglio)

                ' Each block prints only when its field is non-empty. In Visual Basic a Nothing
                ' string compares equal to "", so Nothing is skipped too.
                If Not actSopr.partecipanti = "" Then
                    ' The label and the field text are joined first and then wrapped together, so
                    ' a long entry runs over several 145-character rows.
                    testo = systemDB.get_VociLingua(4598, "Partecipanti")
                    testo &= ": " & actSopr.partecipanti
                    Do Until (testo = "")
                        DividiRighe(testo, testo1, 145)
                        actDettaglio.Reset(True)
                        actDettaglio.gruppo = numGruppo
                        numRiga += 1
                        actDettaglio.riga = numRiga
                        actDettaglio.ore(1) = Left(testo1, 145)
                        actStampa.elencoRighe.Add(actDettaglio)
                    Loop
                End If

                If Not actSopr.modifiche = "" Then
                    ' Two language entries make up this label, and the field text follows after a
                    ' colon.
                    testo = systemDB.get_VociLingua(4599, "Eventuali modifiche del ciclo produttivo e/o cambiamenti di sostanze e prodotti usati") & " " & systemDB.get_VociLingua(4603, "che incidono sui rischi professionali")
                    testo &= ": " & actSopr.modifiche
                    Do Until (testo = "")
                        DividiRighe(testo, testo1, 145)
                        actDettaglio.Reset(True)
                        actDettaglio.gruppo = numGruppo
                        numRiga += 1
                        actDettaglio.riga = numRiga
                        actDettaglio.ore(1) = Left(testo1, 145)
                        actStampa.elencoRighe.Add(actDettaglio)
                    Loop
                End If

                ' Each of the remaining blocks follows the same pattern: print only when the field
                ' is non-empty, join the label and the text, then wrap.
                If Not actSopr.igiene = "" Then
                    testo = systemDB.get_VociLingua(4600, "Indicazioni sull'igiene del lavoro e sulla sicurezza")
                    testo &= ": " & actSopr.igiene
                    Do Until (testo = "")
                        DividiRighe(testo, testo1, 145)
                        actDettaglio.Reset(True)
                        actDettaglio.gruppo = numGruppo
                        numRiga += 1
                        actDettaglio.riga = numRiga
                        actDettaglio.ore(1) = Left(testo1, 145)
                        actStampa.elencoRighe.Add(actDettaglio)
                    Loop
                End If

                If Not actSopr.condizioni = "" Then
                    testo = systemDB.get_VociLingua(4601, "Verifica condizioni servizi sanitari, spogliatoi, DPI")
                    testo &= ": " & actSopr.condizioni
                    Do Until (testo = "")
                        DividiRighe(testo, testo1, 145)
                        actDettaglio.Reset(True)
                        actDettaglio.gruppo = numGruppo
                        numRiga += 1
                        actDettaglio.riga = numRiga
                        actDettaglio.ore(1) = Left(testo1, 145)
                        actStampa.elencoRighe.Add(actDettaglio)
                    Loop
                End If

                If Not actSopr.aggiornamenti = "" Then
                    testo = systemDB.get_VociLingua(4602, "Eventuali aggiornamenti relativi al Piano Sanitario di Emergenza")
                    testo &= ": " & actSopr.aggiornamenti
                    Do Until (testo = "")
                        DividiRighe(testo, testo1, 145)
                        actDettaglio.Reset(True)
                        actDettaglio.gruppo = numGruppo
                        numRiga += 1
                        actDettaglio.riga = numRiga
                        actDettaglio.ore(1) = Left(testo1, 145)
                        actStampa.elencoRighe.Add(actDettaglio)
                    Loop
                End If

            Next

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            ' The signature block closes the chapter. It is printed whatever the statistics
            ' contain, after a blank spacer.
            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The three company roles share the dotted line from firmaDl. The physician's two
            ' stamp lines follow, then one more dotted line for the signature.
            actDettaglio.ore(2) = Left(systemDB.get_VociLingua(4500, "PER PRESA VISIONE"), 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(4501, "Datore di Lavoro"), 135)
            ' The dotted line sits in ore(5), next to the role label in ore(4).
            actDettaglio.ore(5) = Left(firmaDl, 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(4502, "Responsabile Servizio di Prevenzione e Protezione"), 135)
            actDettaglio.ore(5) = Left(firmaDl, 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(4) = Left(systemDB.get_VociLingua(5272, "Rappresentante dei Lavoratori per la Sicurezza"), 135)
            actDettaglio.ore(5) = Left(firmaDl, 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' The physician block uses columns 8 and 12, set apart from the company signatures
            ' above.
            actDettaglio.ore(8) = Left(systemDB.get_VociLingua(4504, "Timbro e firma del Medico"), 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' timbro must hold at least two lines. A shorter array raises an exception that ends
            ' the chapter with -1.
            actDettaglio.ore(12) = Left(timbro(0), 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actDettaglio.ore(12) = Left(timbro(1), 135)
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            actStampa.elencoRighe.Add(actDettaglio)

            actDettaglio.Reset(True)
            actDettaglio.gruppo = numGruppo
            numRiga += 1
            actDettaglio.riga = numRiga
            ' A final dotted line from firmaDl is left for the physician's signature beneath the
            ' stamp.
            actDettaglio.ore(12) = Left(firmaDl, 135)
            actStampa.elencoRighe.Add(actDettaglio)

            ' The result is set to 1 only after every row has been appended. If an exception comes
            ' earlier, the rows already added stay in actStampa and numRiga keeps its advanced
            ' value.
            riempiTab_Relazione_cap_05 = 1

        Catch ex As Exception
            ' The exception is handed to ExceptionMessage and goes no further; the caller sees
            ' only the -1 result.
            ExceptionMessage(ex)
            riempiTab_Relazione_cap_05 = -1
        End Try

    End Function


End Module
